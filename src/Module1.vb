Imports System.Data.OleDb

''' <summary>
''' State that every form shares: the one database connection, command and adapter, the tables
''' they fill, and the values of the exam in play.
''' </summary>
Module Module1
    ''' <summary>
    ''' Forms use this one connection, command and adapter in turn. Each caller sets the
    ''' ConnectionString in its Load handler, then sets CommandText and Connection and opens and
    ''' closes around each statement. Because the command is shared, its Parameters must be cleared
    ''' between statements.
    ''' </summary>
    Public datas As New OleDbConnection
    Public datacmd As New OleDbCommand
    Public dataada As New OleDbDataAdapter

    ''' <summary>
    ''' databiaoge holds the rows of the bank table last loaded. The multiple-choice form maps
    ''' ListView index i to row i, so the table and the list must be rebuilt together.
    ''' </summary>
    Public databiaoge As New DataTable
    Public tikuzhongliangbiaoge As New DataTable
    Public kaoshijilubiaoge As New DataTable
    Public chengjitongjibiaoge As New DataTable
    Public kaocitongjibiaoge As New DataTable
    Public shiyongjilubiaoge As New DataTable
    Public zitixinxibiaoge As New DataTable
    Public daoshutishudata As New DataTable

    ''' <summary>
    ''' a1 is a shared module field, not a local, so loops that use it as their counter all write
    ''' the same variable. dstbh keeps the 编号 of the row selected in the multiple-choice form.
    ''' </summary>
    Public a1, suijishushuzhi, suijishitibianhao, dstbh, dsth, cuotitihao, cuotibianhao, cuotijiluzhs As Integer
    Public zhuixiaoshuzhi, zhuidashuzhi, dangqianxuandinghang, daanshuliang, xuanzhongzhengqueshuliang, duoxuananniuxzsl As Integer
    ''' <summary>
    ''' tikuzhs is the sum of the row counts of the five bank tables, built by the multiple-choice
    ''' form's refresh.
    ''' </summary>
    Public panduanshitizhs, danxuanshitizhs, duoxuanshitizhs, mingcijieshizhs, wendashitizhs, tikuzhs As Integer
    Public tiaoguoshitishuliang, wanchengshitishuliang, shitizhengqueshuliang, shiticuowushuliang As Integer
    Public kaoshijilubianhao, kaoshijiluzhongshu, shiyongjilubianhao, shiyongjiluzhongshu, chengjitongjibianhao, chengjitongjishujuzhongshu, kaocitongji As Integer
    Public dangqiankaoci, pdtdangqiankaoci, danxtdangqiankaoci, duoxtdangqiankaoci, mcjsdangqiankaoci, wdtdangqiankaoci As Integer
    Public kaoshijishishi, kaoshijishifen, kaoshijishimiao, zihaoshezhibianhao, zihaoshezhizihao As Integer

    ''' <summary>
    ''' dangqianxuandingzhuangtai is set True by a list click and reset to False on each list
    ''' rebuild.
    ''' </summary>
    Public chutimoshi, shitizhengque, dangqianxuandingzhuangtai As Boolean

    Public shitiliexing, chutimoshizhuangtai, xuandingcuotiliexing, kaishishijian, tijiaoshijian, kaoshishijian, kaoshijilushijian As String
    Public jilushijian, shijian, shijiangeshi, jiaoyukaoshimingcheng, zihaoshezhiziti As String
    Public panduanshitineirong, panduanshitidaan, pdtdaan, danxuanshitineirong, danxuanshitidaan, duoxuanshitineirong, duoxuanshitidaan As String
    Public mingcijieshineirong, mingcijieshicankaodaan, wendashitineirong, wendashiticankaodaan As String
    Public dstnr, dstda, dsttp, dxx1, dxx2, dxx3, dxx4, cuotimoshidxx1, cuotimoshidxx2, cuotimoshidxx3, cuotimoshidxx4 As String
    Public cuotishitineirong, cuotidatijieguo, cuotizhengquedaan, cuotijilushijian As String
    Public shitidaan1, shitidaan2, shitidaan3, shitidaan4, shitixuanxiang1 As String
End Module
