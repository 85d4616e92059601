Imports WindowsApplication1

''' <summary>
''' The jobs of the main window, each through frmMain as the program shows it, with the sheet
''' file Data.txt beside the exe.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' All tests share the program folder and its fixed file names, so these paths are the same for
    ''' every test.
    ''' </summary>
    Private ReadOnly DataFile As String = IO.Path.Combine(ProgramFolder, "Data.txt")
    Private ReadOnly ReportFile As String = IO.Path.Combine(ProgramFolder, "Report.htm")

    Public Sub New()
        ' Each test starts with no sheet, report or history; File.Delete does nothing for a
        ' missing file.
        For Each strFile As String In {DataFile, ReportFile, IO.Path.Combine(ProgramFolder, "History.txt")}
            IO.File.Delete(strFile)
        Next
    End Sub

    ''' <summary>
    ''' Lines are written as Data.txt holds them: No, date, route, transport, receipt, plain amount,
    ''' and a note with "$moLf" for line feeds.
    ''' </summary>
    Private Sub WriteSheet(ByVal ParamArray strLines() As String)
        IO.File.WriteAllLines(DataFile, strLines)
    End Sub

    Private Shared Function Row(ByVal f As frmMain, ByVal i As Integer) As String()
        ' Gives the row's cell texts, the first being its No.
        Return (From s As ListViewItem.ListViewSubItem In f.lvMain.Items(i).SubItems Select s.Text).ToArray()
    End Function

    Private Shared Sub DoubleClick(ByVal lv As ListView)
        ' OnDoubleClick is protected on Control, so it is invoked through reflection to raise
        ' lvMain's DoubleClick as a user would.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lv, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Start_ShowsTheSavedRowsWithSums()
        ' The first note holds "$moLf", which must load back as a line feed.
        WriteSheet("1,2026/12/01,東京-大阪,電車,有,13870,出張$moLf往路", "2,2026/12/02,大阪-東京,飛行機,無,20000,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                Assert.Equal({"1", "2026/12/01", "東京-大阪", "電車", "有", "\13,870", "出張" & vbLf & "往路"}, Row(f, 0))
                Assert.Equal(2, f.lvMain.Items.Count)
                ' 13870 + 20000 = 33870, and with no advance the total equals the subtotal.
                Assert.Equal("\33,870", f.lbSubtotal.Text)
                Assert.Equal("\33,870", f.lbTotal.Text)
                Assert.True(f.cmdHistory.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Add_OkPutsTheDialogValuesIntoTheNewRow()
        Run(Sub()
                Dim f As frmMain = ShowMain()
                ' With no Data.txt the sheet starts empty and 履歴 is off.
                Assert.False(f.cmdHistory.Enabled)
                WhenShown(Of frmEdit)(Sub(d)
                                          ' The dialog edits the new row, numbered 1.
                                          Assert.Equal("1", d.lbNo.Text)
                                          d.txtGoal.Text = "東京-大阪"
                                          d.cbTraffic.Text = "タクシー"
                                          d.cbReciept.Text = "無"
                                          d.txtCharge.Text = "1500"
                                          d.txtNote.Text = "往路"
                                          d.OK_Button.PerformClick()
                                      End Sub)
                f.cmdAdd.PerformClick()
                ' The date is today's, as the new row was given, and 1500 comes back as "\1,500".
                Assert.Equal({"1", CStr(Today), "東京-大阪", "タクシー", "無", "\1,500", "往路"}, Row(f, 0))
                Assert.Equal("\1,500", f.lbSubtotal.Text)
                Assert.Equal("\1,500", f.lbTotal.Text)
                Assert.True(f.cmdHistory.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Add_CancelRemovesTheNewRow()
        WriteSheet("1,2026/12/01,東京-大阪,電車,有,13870,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                ' The dialog is cancelled at once, so the added row must be taken away and the sum
                ' must stay at 13870.
                WhenShown(Of frmEdit)(Sub(d) d.Cancel_Button.PerformClick())
                f.cmdAdd.PerformClick()
                Assert.Equal(1, f.lvMain.Items.Count)
                Assert.Equal("\13,870", f.lbSubtotal.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Edit_InputRulesCutRouteFareAndNote()
        Run(Sub()
                Dim f As frmMain = ShowMain()
                WhenShown(Of frmEdit)(Sub(d)
                                          ' Each over-long value makes the dialog show a message,
                                          ' which this handler closes; one handler is registered
                                          ' before each of the three inputs.
                                          WhenShown(Of Form)(Sub(m) m.Close())
                                          d.txtGoal.Text = New String("a"c, 31)
                                          WhenShown(Of Form)(Sub(m) m.Close())
                                          ' Seven digits are cut to the first six, 123456, shown
                                          ' as "\123,456".
                                          d.txtCharge.Text = "1234567"
                                          WhenShown(Of Form)(Sub(m) m.Close())
                                          d.txtNote.Text = New String("b"c, 51)
                                          d.OK_Button.PerformClick()
                                      End Sub)
                f.cmdAdd.PerformClick()
                ' The route is cut to 30 characters and the note to 50.
                Assert.Equal(New String("a"c, 30), Row(f, 0)(2))
                Assert.Equal("\123,456", Row(f, 0)(5))
                Assert.Equal(New String("b"c, 50), Row(f, 0)(6))
            End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClick_EditsTheRow_AndCancelLeavesIt()
        WriteSheet("1,2026/12/01,東京-大阪,電車,有,13870,", "2,2026/12/02,大阪-東京,飛行機,無,20000,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                ' Double-click edits the selected row, here the second.
                f.lvMain.Items(1).Selected = True
                WhenShown(Of frmEdit)(Sub(d)
                                          ' The dialog shows the amount in plain digits, not as
                                          ' "\20,000".
                                          Assert.Equal("20000", d.txtCharge.Text)
                                          d.txtGoal.Text = "大阪-名古屋"
                                          d.txtCharge.Text = "6000"
                                          d.OK_Button.PerformClick()
                                      End Sub)
                DoubleClick(f.lvMain)
                Assert.Equal({"2", "2026/12/02", "大阪-名古屋", "飛行機", "無", "\6,000", ""}, Row(f, 1))
                ' 13870 + 6000 = 19870.
                Assert.Equal("\19,870", f.lbSubtotal.Text)

                ' Cancel must leave the row as the OK above made it.
                WhenShown(Of frmEdit)(Sub(d)
                                          d.txtGoal.Text = "消える"
                                          d.Cancel_Button.PerformClick()
                                      End Sub)
                DoubleClick(f.lvMain)
                Assert.Equal("大阪-名古屋", Row(f, 1)(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheSelectedRowAndRenumbers()
        WriteSheet("1,2026/12/01,A,電車,有,100,", "2,2026/12/02,B,電車,有,200,", "3,2026/12/03,C,電車,有,400,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                f.lvMain.Items(1).Selected = True
                ' Deleting B leaves A and C, renumbered 1 and 2, and 100 + 400 = 500.
                f.cmdDelete.PerformClick()
                Assert.Equal({"1", "2"}, From i As ListViewItem In f.lvMain.Items Select i.Text)
                Assert.Equal({"A", "C"}, From i As ListViewItem In f.lvMain.Items Select i.SubItems(2).Text)
                Assert.Equal("\500", f.lbSubtotal.Text)

                ' With no rows left, 履歴 goes off and the sums are 0.
                For n As Integer = 1 To 2
                    f.lvMain.Items(0).Selected = True
                    f.cmdDelete.PerformClick()
                Next
                Assert.False(f.cmdHistory.Enabled)
                ' The empty subtotal is expected as "0", without the currency symbol.
                Assert.Equal("0", f.lbSubtotal.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Advance_IsSubtractedFromTheSubtotal()
        WriteSheet("1,2026/12/01,A,電車,有,5000,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                ' 5000 − 3000 = 2000, shown in black.
                f.txtTemp.Text = "3000"
                Assert.Equal("\2,000", f.lbTotal.Text)
                Assert.Equal(Color.Black, f.lbTotal.ForeColor)
                f.txtTemp.Text = "7000"
                ' 5000 − 7000 = −2000, shown as "-\2,000" in red.
                Assert.Equal("-\2,000", f.lbTotal.Text)
                Assert.Equal(Color.Red, f.lbTotal.ForeColor)
                Dim bMessage As Boolean = False
                WhenShown(Of Form)(Sub(m)
                                       bMessage = True
                                       m.Close()
                                   End Sub)
                ' A value that isn't a number brings up a message, and the total keeps its last
                ' value.
                f.txtTemp.Text = "7000x"
                Assert.True(bMessage)
                Assert.Equal("-\2,000", f.lbTotal.Text)
                f.txtTemp.Text = ""
                ' An empty advance counts as none, so the total equals the subtotal.
                Assert.Equal("\5,000", f.lbTotal.Text)
                Assert.Equal("\5,000", f.lbSubtotal.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TwentyFifthRow_DisablesAdd_AndDeleteEnablesItAgain()
        ' 24 saved rows, so adding one reaches 25, at which 追加 turns off.
        WriteSheet((From n In Enumerable.Range(1, 24) Select n & ",2026/12/01,A,電車,有,100,").ToArray())
        Run(Sub()
                Dim f As frmMain = ShowMain()
                Assert.True(f.cmdAdd.Enabled)
                ' OK with the dialog's defaults is enough to add the 25th row.
                WhenShown(Of frmEdit)(Sub(d) d.OK_Button.PerformClick())
                f.cmdAdd.PerformClick()
                Assert.Equal("25", f.lvMain.Items(24).Text)
                Assert.False(f.cmdAdd.Enabled)
                f.lvMain.Items(0).Selected = True
                ' Deleting any one row brings the count back to 24 and 追加 back on.
                f.cmdDelete.PerformClick()
                Assert.True(f.cmdAdd.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Close_SavesTheRows_AndTheNextStartShowsThem()
        Run(Sub()
                Dim f As frmMain = ShowMain()
                WhenShown(Of frmEdit)(Sub(d)
                                          d.txtGoal.Text = "東京-大阪"
                                          d.cbTraffic.Text = "電車"
                                          d.cbReciept.Text = "有"
                                          d.txtCharge.Text = "13870"
                                          d.txtNote.Text = "出張" & vbLf & "往路"
                                          d.OK_Button.PerformClick()
                                      End Sub)
                f.cmdAdd.PerformClick()
                ' Closing runs the save: the amount is stored as 13870 and the line feed as
                ' "$moLf".
                f.Close()
                Assert.Equal({"1," & CStr(Today) & ",東京-大阪,電車,有,13870,出張$moLf往路"}, IO.File.ReadAllLines(DataFile))

                ' My.Forms creates a new frmMain once the closed one is disposed, so this is a
                ' fresh start that reads Data.txt.
                f = ShowMain()
                Assert.Equal({"1", CStr(Today), "東京-大阪", "電車", "有", "\13,870", "出張" & vbLf & "往路"}, Row(f, 0))
                Assert.Equal(1, f.lvMain.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub Report_FillsTheRowsAndSums_AndLeavesTheRestHidden()
        WriteSheet("1,2026/12/01,東京-大阪,電車,有,13870,", "2,2026/12/02,大阪-東京,飛行機,無,20000,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                f.txtTemp.Text = "30000"
                ' The report's result box is closed by this handler.
                WhenShown(Of Form)(Sub(m) m.Close())
                f.cmdReport.PerformClick()
            End Sub)
        ' Report.htm is read after Run has returned, when the window's thread is done.
        Dim strReport() As String = IO.File.ReadAllLines(ReportFile)
        Dim strRow2 As String = strReport.Single(Function(s) s.Contains("大阪-東京"))
        Assert.Contains("<td>2</td><td>2026/12/02</td><td>大阪-東京</td><td>飛行機</td><td>無</td><td align=""right"">\20,000</td><td></td>", strRow2)
        Assert.DoesNotContain("hidden", strRow2)
        ' With two rows filled, 23 template lines keep their hidden style.
        Assert.Equal(23, strReport.Count(Function(s) s.Contains("visibility : hidden;")))
        Assert.Contains(strReport, Function(s) s.Contains("<th>小計</th><td align=""right"">\33,870</td>"))
        ' The advance appears as typed, and 33870 − 30000 = 3870.
        Assert.Contains(strReport, Function(s) s.Contains("<th>仮払金</th><td align=""right"">30000</td>"))
        Assert.Contains(strReport, Function(s) s.Contains("<th>合計</th><td align=""right"">\3,870</td>"))
    End Sub

    <Fact>
    Public Sub History_OffersTheRowsAsCandidates_AndKeepsTheResult()
        WriteSheet("1,2026/12/01,東京-大阪,電車,有,13870,", "2,2026/12/02,大阪-東京,飛行機,無,20000,")
        Run(Sub()
                Dim f As frmMain = ShowMain()
                WhenShown(Of TeltaRen.frmHistory)(Sub(h)
                                                      ' The candidates are listed by route, one for each
                                                      ' row of the sheet.
                                                      Assert.Equal({"東京-大阪", "大阪-東京"}, From i As ListViewItem In h.lvHistory_New.Items Select i.Text)
                                                      h.lvHistory_New.Items(1).Checked = True
                                                      h.cmdHistory_Add.PerformClick()
                                                      h.OK_Button.PerformClick()
                                                  End Sub)
                f.cmdHistory.PerformClick()
            End Sub)
        ' After OK the shared fields hold the one saved line, split into its four columns.
        Assert.Equal(1, pub_iRegHistory)
        Assert.Equal(New String(,) {{"大阪-東京", "飛行機", "無", "20000"}}, pub_strRegHistory)
        ' The history file is kept in the program folder too.
        Assert.Equal({"大阪-東京,飛行機,無,20000"}, IO.File.ReadAllLines(IO.Path.Combine(ProgramFolder, "History.txt")))
    End Sub

    <Fact>
    Public Sub Version_ShowsTheLogoAndTheCopyright()
        Run(Sub()
                Dim f As frmMain = ShowMain()
                WhenShown(Of frmVersion)(Sub(v)
                                             Assert.NotNull(v.LogoPictureBox.Image)
                                             Assert.Equal("Copyright © 株式会社エグザンプル", v.LabelCopyright.Text)
                                             v.OKButton.PerformClick()
                                         End Sub)
                f.cmdVersion.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangeMoneyStrings_FormatsAndReadsBackAmounts()
        Run(Sub()
                ' Formatting adds the symbol and thousands commas, "" becomes "\0", and False
                ' reads a formatted amount back to digits.
                Assert.Equal("\1,234,567", Change_Money_Strings("1234567", True))
                Assert.Equal("\0", Change_Money_Strings("", True))
                Assert.Equal("1234", Change_Money_Strings("\1,234", False))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReplaceData_ChangesOnlyTheFirstLineWithAKey()
        ' GetTempFileName creates an empty file, and the output goes beside it with ".htm" added.
        Dim strTemplate As String = IO.Path.GetTempFileName()
        Dim strTarget As String = strTemplate & ".htm"
        IO.File.WriteAllLines(strTemplate, {"<p style=""visibility : hidden;"">$A$</p>", "<p style=""visibility : hidden;"">$A$</p>", "<p style=""visibility : hidden;"">$B$</p>"})
        ' The third argument is the last index of the pairs, 1 for two, and on success the target
        ' path comes back.
        Assert.Equal(strTarget, myReplaceData(strTemplate, New String(,) {{"$A$", "x"}, {"$B$", "y"}}, 1, Nothing, strTarget))
        ' Only the first line holding $A$ gets its value and loses "visibility : hidden;", while
        ' the second $A$ line is left as it was.
        Assert.Equal({"<p style="""">x</p>", "<p style=""visibility : hidden;"">$A$</p>", "<p style="""">y</p>"}, IO.File.ReadAllLines(strTarget))
    End Sub

End Class
