-- Schema of tiku.mdb: every table and column the program reads or writes, in the column
-- order its readers index. The build makes tiku.mdb from this file beside the program.
CREATE TABLE panduanguanlitiku(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 试题答案 TEXT);
CREATE TABLE danxuanguanlitiku(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 试题选项1 TEXT, 试题选项2 TEXT, 试题选项3 TEXT, 试题选项4 TEXT, 试题答案 TEXT, 试题图片 TEXT);
CREATE TABLE duoxiangxuanzheshitiguanli(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 试题选项1 TEXT, 试题选项2 TEXT, 试题选项3 TEXT, 试题选项4 TEXT, 试题答案1 TEXT, 试题答案2 TEXT, 试题答案3 TEXT, 试题答案4 TEXT, 答案数量 INTEGER);
CREATE TABLE mingcijieshiguanlitiku(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 参考答案 TEXT);
CREATE TABLE wendashitiguanlitiku(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 参考答案 TEXT);
CREATE TABLE panduanticuotijilu(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 答题结果 TEXT, 正确答案 TEXT, 记录时间 TEXT);
CREATE TABLE danxuanticuotijilu(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 试题选项一 TEXT, 试题选项二 TEXT, 试题选项三 TEXT, 试题选项四 TEXT, 答题结果 TEXT, 正确答案 TEXT, 记录时间 TEXT);
CREATE TABLE duoxiangxuanzhenticuotijilu(编号 INTEGER, 题号 INTEGER, 试题内容 TEXT, 试题选项一 TEXT, 试题选项二 TEXT, 试题选项三 TEXT, 试题选项四 TEXT, 答题结果 TEXT, 试题答案1 TEXT, 试题答案2 TEXT, 试题答案3 TEXT, 试题答案4 TEXT, 记录时间 TEXT);
CREATE TABLE kaoshijilu(编号 INTEGER, 记录时间 TEXT, 记录事件 TEXT);
CREATE TABLE shiyongjilu(编号 INTEGER, 记录时间 TEXT, 记录事件 TEXT);
CREATE TABLE kaoshichengjijilu(编号 INTEGER, 当前考次 INTEGER, 开始时间 TEXT, 提交时间 TEXT, 正确试题 INTEGER, 错误试题 INTEGER, 跳过试题 INTEGER, 试题数量 INTEGER, 试题类型 TEXT, 出题模式 TEXT);
CREATE TABLE kaocitongji(编号 INTEGER, 判断试题考次 INTEGER, 单选试题考次 INTEGER, 多选试题考次 INTEGER, 名词解释考次 INTEGER, 问答试题考次 INTEGER);
CREATE TABLE zihaoxinxishuju(编号 INTEGER, 字体 TEXT, 字号 INTEGER);
CREATE TABLE daoshutianshu(编号 INTEGER, 教育考试名称 TEXT, 教育考试时间 TEXT);
CREATE TABLE guanggaojilu(编号 INTEGER, 日期 INTEGER, 时间 INTEGER);
INSERT INTO zihaoxinxishuju VALUES(1, '宋体', 9);
INSERT INTO kaocitongji VALUES(1, 0, 0, 0, 0, 0);
