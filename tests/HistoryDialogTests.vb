Imports TeltaRen

''' <summary>
''' The jobs of TeltaRen's history dialog, through MO_Call_Dialog as the program's 履歴 button
''' calls it and the dialog's own buttons; each test keeps its History.txt in a folder of its own.
''' </summary>
Public Class HistoryDialogTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets a fresh temp folder, which
    ''' Dispose removes with its contents.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    Private ReadOnly HistoryFile As String = IO.Path.Combine(Folder, "History.txt")

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' The handler is registered before MO_Call_Dialog, which blocks in the dialog's modal loop;
    ''' act runs inside that loop, and the result is read once Run's thread has finished.
    ''' </summary>
    Private Function CallDialog(ByVal strCandidates() As String, ByVal act As Action(Of frmHistory)) As String()
        Dim strResult() As String = Nothing
        Run(Sub()
                WhenShown(Of frmHistory)(act)
                strResult = New MO_Call_SettingHistoryData_Dialog().MO_Call_Dialog(strCandidates, Folder, "History.txt")
            End Sub)
        Return strResult
    End Function

    Private Shared Function Rows(ByVal lv As ListView) As String()
        ' Each row is its cells joined with commas, so amounts appear as the list shows them, e.g.
        ' "\1,234".
        Return (From i As ListViewItem In lv.Items Select String.Join(",", From s As ListViewItem.ListViewSubItem In i.SubItems Select s.Text)).ToArray()
    End Function

    <Fact>
    Public Sub Open_ShowsTheHistory_AndOnlyTheCandidatesNotInIt()
        IO.File.WriteAllLines(HistoryFile, {"A,電車,有,1234", "Z,バス,無,0"})
        ' A and Z are already in History.txt, so only B is left as a candidate, and the history
        ' rows show their amounts formatted.
        CallDialog({"A,電車,有,1234", "B,バス,無,500", "Z,バス,無,0"},
                   Sub(h)
                       Assert.Equal({"A,電車,有,\1,234", "Z,バス,無,\0"}, Rows(h.lvHistory_Reg))
                       Assert.Equal({"B,バス,無,\500"}, Rows(h.lvHistory_New))
                       ' Every test must close the dialog, or MO_Call_Dialog never returns and Run
                       ' times out.
                       h.Cancel_Button.PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub MissingHistoryFile_GivesAnEmptyHistory()
        CallDialog({"A,電車,有,1234"},
                   Sub(h)
                       Assert.Empty(Rows(h.lvHistory_Reg))
                       Assert.Equal({"A,電車,有,\1,234"}, Rows(h.lvHistory_New))
                       h.Cancel_Button.PerformClick()
                   End Sub)
        ' Cancelling with no history file creates none.
        Assert.False(IO.File.Exists(HistoryFile))
    End Sub

    <Fact>
    Public Sub Add_MovesTheCheckedCandidatesInTheirOrder()
        CallDialog({"A,電車,有,100", "B,バス,無,200", "C,船,有,300", "D,飛行機,有,400"},
                   Sub(h)
                       ' Checking B and C moves them to the history in list order, and A and D
                       ' stay as candidates.
                       h.lvHistory_New.Items(1).Checked = True
                       h.lvHistory_New.Items(2).Checked = True
                       h.cmdHistory_Add.PerformClick()
                       Assert.Equal({"B,バス,無,\200", "C,船,有,\300"}, Rows(h.lvHistory_Reg))
                       Assert.Equal({"A,電車,有,\100", "D,飛行機,有,\400"}, Rows(h.lvHistory_New))
                       h.Cancel_Button.PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheCheckedRows_AndTheyComeBackAsCandidates()
        IO.File.WriteAllLines(HistoryFile, {"A,電車,有,100", "B,バス,無,200", "C,船,有,300", "D,飛行機,有,400"})
        ' Of these candidates only E is missing from the history file, so it is the only one
        ' offered at first.
        CallDialog({"A,電車,有,100", "B,バス,無,200", "D,飛行機,有,400", "E,電車,無,500"},
                   Sub(h)
                       Assert.Equal({"E,電車,無,\500"}, Rows(h.lvHistory_New))
                       ' Rows A, B and D are checked, so only C remains, and the candidates become
                       ' all those passed that are not in the history, in the order passed: A, B,
                       ' D, E.
                       For Each i As Integer In {0, 1, 3}
                           h.lvHistory_Reg.Items(i).Checked = True
                       Next
                       h.cmdHistory_Del.PerformClick()
                       Assert.Equal({"C,船,有,\300"}, Rows(h.lvHistory_Reg))
                       Assert.Equal({"A,電車,有,\100", "B,バス,無,\200", "D,飛行機,有,\400", "E,電車,無,\500"}, Rows(h.lvHistory_New))
                       h.Cancel_Button.PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub UpAndDown_MoveTheSelectedRow_AndStopAtTheEnds()
        IO.File.WriteAllLines(HistoryFile, {"A,電車,有,100", "B,バス,無,200", "C,船,有,300"})
        CallDialog({},
                   Sub(h)
                       ' Gives the first cells in order plus the selected index, e.g. "B A C @0".
                       Dim Order = Function() String.Join(" ", From i As ListViewItem In h.lvHistory_Reg.Items Select i.Text) & " @" & h.lvHistory_Reg.SelectedIndices(0)
                       h.lvHistory_Reg.Items(1).Selected = True
                       h.cmdHistory_Up.PerformClick()
                       Assert.Equal("B A C @0", Order())
                       ' B is already at the top, so a second Up changes nothing.
                       h.cmdHistory_Up.PerformClick()
                       Assert.Equal("B A C @0", Order())
                       ' Two Downs take B from index 0 past C to the end, and a third leaves it
                       ' there.
                       h.cmdHistory_Down.PerformClick()
                       h.cmdHistory_Down.PerformClick()
                       Assert.Equal("A C B @2", Order())
                       h.cmdHistory_Down.PerformClick()
                       Assert.Equal("A C B @2", Order())
                       ' Whole rows move, not only their first cells.
                       Assert.Equal({"A,電車,有,\100", "C,船,有,\300", "B,バス,無,\200"}, Rows(h.lvHistory_Reg))
                       h.Cancel_Button.PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub Save_WritesTheHistoryFile_AndReturnsItsLines()
        IO.File.WriteAllLines(HistoryFile, {"A,電車,有,1234"})
        Dim strResult() As String = CallDialog({"A,電車,有,1234", "B,バス,無,500"},
                                               Sub(h)
                                                   h.lvHistory_New.Items(0).Checked = True
                                                   h.cmdHistory_Add.PerformClick()
                                                   ' OK writes the amounts back in plain digits and
                                                   ' returns the same lines as written.
                                                   h.OK_Button.PerformClick()
                                               End Sub)
        Assert.Equal({"A,電車,有,1234", "B,バス,無,500"}, IO.File.ReadAllLines(HistoryFile))
        Assert.Equal({"A,電車,有,1234", "B,バス,無,500"}, strResult)
    End Sub

    <Fact>
    Public Sub Cancel_LeavesTheFile_AndReturnsWhatWasRead()
        IO.File.WriteAllLines(HistoryFile, {"A,電車,有,1234"})
        Dim strResult() As String = CallDialog({"B,バス,無,500"},
                                               Sub(h)
                                                   h.lvHistory_New.Items(0).Checked = True
                                                   h.cmdHistory_Add.PerformClick()
                                                   ' The added B is dropped: the file is untouched and
                                                   ' the lines as read come back.
                                                   h.Cancel_Button.PerformClick()
                                               End Sub)
        Assert.Equal({"A,電車,有,1234"}, IO.File.ReadAllLines(HistoryFile))
        Assert.Equal({"A,電車,有,1234"}, strResult)
    End Sub

End Class
