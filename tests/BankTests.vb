''' <summary>Jobs 10 and 11: the question banks and the wrong-question data, opened from the 管理题库 menu.</summary>
Public Class BankTests

    ''' <summary>
    ''' One bank form, from its menu item: list, the empty-content check, add, the duplicate
    ''' question, clear, select and edit, delete one (the rest renumbered), first and last row,
    ''' delete all, leave; the totals; and the exam screen finds what was added. Buttons are given
    ''' in the order add, clear, edit, delete one, delete all, leave, first row, last row; inputs
    ''' are "control=text" or a control to click.
    ''' </summary>
    <Theory>
    <InlineData("MenuItem11", "panduanshitiButton", "panduanguanliku", "panduanguanlitiku", "panduanListView", "panduanshitineirongTextBox", "Button1 Button2 Button4 Button5 Button6 Button7 Button8 Button9", "RadioButton1", "判断题试题内容为空", "当前试题内容在试题库中已经存在", "判断题")>
    <InlineData("MenuItem4", "danxuanshitiButton", "danxuanguanlitiku", "danxuanguanlitiku", "danxuanListView", "danxuanneirongTextBox", "Button5 Button6 Button8 Button10 Button3 Button11 Button1 Button2", "xuanxiangTextBox1=甲;xuanxiangTextBox2=乙;xuanxiangTextBox3=丙;xuanxiangTextBox4=丁;RadioButton2", "试题内容为空", "当前试题内容在试题库中已经存在", "单选题")>
    <InlineData("MenuItem15", "duoxuanButton", "duoxuanshitiguanlitiku", "duoxiangxuanzheshitiguanli", "duoxuanListView", "duoxuanneirongTextBox", "Button5 Button6 Button8 Button10 Button3 Button11 Button1 Button2", "xuanxiangTextBox1=甲;xuanxiangTextBox2=乙;xuanxiangTextBox3=丙;xuanxiangTextBox4=丁;CheckBox1;CheckBox3", "试题内容为空", "当前试题内容在试题库中已经存在", "多选题")>
    <InlineData("MenuItem12", "mingcijieshiButton", "mingcijieshiguanlitiku", "mingcijieshiguanlitiku", "mingcijieshiListView", "mcjsshitineirongTextBox", "Button1 Button2 Button4 Button5 Button6 Button7 Button3 Button8", "cankaodaanTextBox=答案", "名语解释输入内容为空", "当前试题内容在试题库中已经存在", "名词")>
    <InlineData("MenuItem13", "wendaButton", "wendashitiguanlitiku", "wendashitiguanlitiku", "wendashitiListView", "wendanneirongTextBox", "Button1 Button2 Button4 Button5 Button6 Button7 Button3 Button8", "wendacankaodaanTextBox=答案", "问答试题内容为空", "当前问答内容在问答试题库中已经存在", "问答")>
    Public Sub Bank_ListsAddsEditsDeletesAndShowsTotals(menu As String, kindButton As String, formName As String, table As String, listName As String, contentName As String,
                                                        buttonNames As String, inputs As String, emptyMessage As String, duplicateMessage As String, seeded As String)
        ' Each run starts from a new database with three questions per kind, so the five banks
        ' total 15.
        FreshDatabase()
        SeedQuestions()
        Dim main As Form1 = MainWindow()
        main.Show()
        ' The menu item is fetched by name through reflection because the theory receives it as a
        ' string. The flags allow a non-public instance member.
        Dim openBank = Sub() CType(GetType(Form1).GetProperty(menu, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main), MenuItem).PerformClick()
        openBank()
        Dim bank As Form = Application.OpenForms(formName)
        Dim find = Function(name As String) bank.Controls.Find(name, True).Single()
        Dim list As ListView = CType(find(listName), ListView)
        Dim content As Control = find(contentName)
        ' The buttons are resolved in the fixed role order given in the summary. buttons(0) is
        ' add, (2) edit, (3) delete one, (4) delete all, (5) leave, and (6) and (7) first and last
        ' row.
        Dim buttons() As Control = buttonNames.Split(" "c).Select(find).ToArray()
        Dim fill = Sub()
                       For Each input As String In inputs.Split(";"c)
                           ' "name=text" sets that control's text. A bare name is clicked instead,
                           ' which ticks an answer.
                           If input.Contains("=") Then find(input.Split("="c)(0)).Text = input.Split("="c)(1) Else ClickOn(find(input))
                       Next
                   End Sub
        ' Each row becomes "编号|题号|内容" in 编号 order, so renumbering can be checked as one list.
        Dim numbered = Function() Values("select 编号||'|'||题号||'|'||试题内容 from " & table & " order by 编号")
        Assert.Equal(3, list.Items.Count)
        Assert.Equal("试题数量:3题", find("shitishuliangLabel").Text)
        Assert.Equal("题库总量:15题", find("tikuzhongliangLabel").Text)

        fill()
        ' All other inputs are valid, so only the blank content should trigger the empty message.
        content.Text = ""
        Using boxes As New MessageBoxes
            ClickOn(buttons(0))
            Assert.Contains(emptyMessage, boxes.Texts)
        End Using
        fill()
        content.Text = "新题"
        ClickOn(buttons(0))
        Assert.Equal(4, list.Items.Count)
        Assert.Equal("4|4|新题", numbered().Last())
        ' The refresh after the add cleared the selection flag, so edit is refused and the row
        ' stays as it was.
        Using boxes As New MessageBoxes
            ClickOn(buttons(2))
            Assert.Equal({"请先指定要修改的内容"}, boxes.Texts)
        End Using
        Assert.Equal("4|4|新题", numbered().Last())
        fill()
        ' The content equals an existing seeded question. The dialog is answered Yes, so it is
        ' added anyway: 5 rows and a total of 15 + 2 = 17.
        content.Text = seeded & "1"
        Using boxes As New MessageBoxes(DialogResult.Yes)
            ClickOn(buttons(0))
            Assert.Contains(duplicateMessage, boxes.Texts)
        End Using
        Assert.Equal({5, 5}, {numbered().Count, list.Items.Count})
        Assert.Equal("题库总量:17题", find("tikuzhongliangLabel").Text)
        Assert.Equal("题库总量:17题", main.tikuzhongliangLabel.Text)
        ClickOn(buttons(1))
        Assert.Equal("", content.Text)

        list.Items(1).Focused = True
        ' Item 1 is the seeded question 2, so a double-click loads its text for editing.
        DoubleClickOn(list)
        Assert.Equal(seeded & "2", content.Text)
        content.Text = "改过的题"
        ClickOn(buttons(2))
        Assert.Equal("2|2|改过的题", numbered()(1))

        ' Rows are now 1 seeded1, 2 改过的题, 3 seeded3, 4 新题, 5 seeded1. Deleting item 0 shifts the
        ' rest down, which gives the four strings expected next.
        list.Items(0).Focused = True
        ClickOn(list)
        Using New MessageBoxes
            ClickOn(buttons(3))
        End Using
        Assert.Equal({"1|1|改过的题", "2|2|" & seeded & "3", "3|3|新题", "4|4|" & seeded & "1"}, numbered())
        Assert.Equal(4, list.Items.Count)
        Using boxes As New MessageBoxes
            ' The refresh after the delete cleared the selection, so a second delete is refused.
            ClickOn(buttons(3))
            Assert.Equal({"请先指定要删除的内容"}, boxes.Texts)
        End Using
        Assert.Equal(4, numbered().Count)
        ClickOn(buttons(6))
        ClickOn(buttons(7))

        ' The kind button on the main window reloads the bank, so it sees the 4 rows left.
        ClickOn(main.Controls.Find(kindButton, True).Single())
        Assert.Equal("试题总数:4题", main.shitizhongshuLabel.Text)

        Using New MessageBoxes
            ClickOn(buttons(4))
        End Using
        Assert.Empty(numbered())
        Assert.Equal(0, list.Items.Count)
        ' The first-row and last-row buttons are pressed on an empty list as well.
        ClickOn(buttons(6))
        ClickOn(buttons(7))
        ClickOn(buttons(5))
        ' Leaving disposes the form. Reopening builds a new one, and the total is the other four
        ' banks' 3 each: 12.
        Assert.True(bank.IsDisposed)
        openBank()
        Assert.Equal(0, CType(Application.OpenForms(formName).Controls.Find(listName, True).Single(), ListView).Items.Count)
        Assert.Equal("题库总量:12题", Application.OpenForms(formName).Controls.Find("tikuzhongliangLabel", True).Single().Text)
    End Sub

    <Fact>
    Public Sub DanxuanBank_AddWithNoAnswerChosen_StoresNoAnswerAndNoPicture()
        FreshDatabase()
        SeedQuestions()
        Dim main As Form1 = MainWindow()
        main.Show()
        main.MenuItem4.PerformClick()
        ' The form the menu opened is the default instance, so it is reached through My.Forms.
        Dim bank As danxuanguanlitiku = Global.教育考试复习助理.My.MyProject.Forms.danxuanguanlitiku
        bank.danxuanneirongTextBox.Text = "新题"
        For Each xuanxiang As TextBox In {bank.xuanxiangTextBox1, bank.xuanxiangTextBox2, bank.xuanxiangTextBox3, bank.xuanxiangTextBox4}
            xuanxiang.Text = "项"
        Next
        ClickOn(bank.Button5)
        ' In SQLite, || with a NULL yields NULL. The exact "| " therefore shows that both 试题答案 and
        ' 试题图片 were stored as non-null strings.
        Assert.Equal({"| "}, Values("select 试题答案||'|'||试题图片 from danxuanguanlitiku where 编号=4"))
    End Sub

    <Fact>
    Public Sub WrongQuestionData_ListsEachKindDeletesOneAndDeletesAll()
        FreshDatabase()
        SeedWrongQuestions()
        Dim main As Form1 = MainWindow()
        main.Show()
        main.MenuItem14.PerformClick()
        Dim manager As cuotimoshishujuguanli = Global.教育考试复习助理.My.MyProject.Forms.cuotimoshishujuguanli
        For Each kind As String In {"判断", "单选", "多选"}
            ' Each review kind maps to its own wrong-question table.
            Dim table As String = If(kind = "判断", "panduanticuotijilu", If(kind = "单选", "danxuanticuotijilu", "duoxiangxuanzhenticuotijilu"))
            manager.ComboBox1.SelectedItem = kind & "试题"
            ' Two recorded questions are seeded per kind, and the first listed is question 2.
            Assert.Equal(2, manager.cuotiguanliListView.Items.Count)
            Assert.Equal(kind & "题2", manager.cuotiguanliListView.Items(0).SubItems(2).Text)
            manager.cuotiguanliListView.Items(0).Focused = True
            ClickOn(manager.cuotiguanliListView)
            Using New MessageBoxes
                ClickOn(manager.Button2)
            End Using
            ' After the first row is deleted, the remaining row (question 3) is renumbered to 1.
            Assert.Equal({"1|" & kind & "题3"}, Values("select 编号||'|'||试题内容 from " & table))
            Assert.Equal(1, manager.cuotiguanliListView.Items.Count)
            Using boxes As New MessageBoxes
                ClickOn(manager.Button2)
                Assert.Equal({"请先指定要删除的内容"}, boxes.Texts)
            End Using
            Assert.Equal(1, Values("select * from " & table).Count)
            Using New MessageBoxes
                ClickOn(manager.Button1)
            End Using
            Assert.Empty(Values("select * from " & table))
            Assert.Equal(0, manager.cuotiguanliListView.Items.Count)
        Next
        ' Button3 closes the manager.
        ClickOn(manager.Button3)
        Assert.True(manager.IsDisposed)
    End Sub
End Class
