''' <summary>
''' Keeps a travel-expense sheet in lvMain, loaded from Data.txt beside the exe when the form loads
''' and written back as the form closes. Adding, double-click editing and deleting go through the
''' modal frmEdit or through renumbering, and each change is followed by refreshing the sums and
''' button states. Amounts appear as "\1,234" in the list and are stored as plain digits through
''' Change_Money_Strings. 履歴 passes the rows to the history dialog through the shared pub_ fields
''' and keeps its result there, and 帳票 fills Template.htm into Report.htm.
''' </summary>
Public Class frmMain

    ' 0：エラー表示のタイトル、1：その本文
    Private strErrorInfo() As String = {"交通費精算(Sample)", "ファイルの読み書きに失敗しました。"}

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '----- 前回終了時の明細を読み込む -----
        Dim strData() As String = Nothing
        Dim strFormat() As String = Nothing
        Dim iLineNum As Short

        ' myReadTextData returns 0 when Data.txt can't be read, as on a first start, so the sheet
        ' then begins with no rows.
        iLineNum = myReadTextData(My.Application.Info.DirectoryPath & "\Data.txt", strData, strErrorInfo)
        myInitListItem(lvMain, iLineNum, strData, strFormat)

        Display_SubtotalAndTotal()
        lvMain_Num_Check()
        Enable_Check_Button()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '----- 明細を保存する(No,日付,行先/経路,交通手段,領収書,料金,備考) -----
        Dim strData() As String
        Dim i As Integer

        ' With no rows this gives an empty array, so Data.txt is written with no lines.
        ReDim strData(lvMain.Items.Count - 1)
        For i = 0 To lvMain.Items.Count - 1
            With lvMain.Items(i)
                ' The amount goes back to plain digits (\13,870 becomes 13870), and line feeds in
                ' a note become "$moLf" so each row stays on one line of Data.txt.
                strData(i) = .SubItems(0).Text & "," & .SubItems(1).Text & "," & .SubItems(2).Text & "," & .SubItems(3).Text & "," & .SubItems(4).Text & "," & Change_Money_Strings(.SubItems(5).Text, False) & "," & Replace(.SubItems(6).Text, vbLf, "$moLf")
            End With
        Next

        myWriteTextData(My.Application.Info.DirectoryPath & "\Data.txt", strData, strErrorInfo)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        '----- 明細を追加して編集する -----
        Dim itmNew As ListViewItem

        ' The new row is numbered one past the last, dated today, and given a zero amount in money
        ' form.
        itmNew = lvMain.Items.Add(New ListViewItem(New String() {CStr(lvMain.Items.Count + 1), CStr(Today), "", "", "", Change_Money_Strings("0", True), ""}))
        itmNew.Selected = True

        ' キャンセルした場合は追加した明細を取り消す
        If frmEdit.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            itmNew.Remove()
        End If

        Display_SubtotalAndTotal()
        lvMain_Num_Check()
        Enable_Check_Button()
    End Sub

    Private Sub lvMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMain.DoubleClick
        '----- 選択した明細を編集する -----
        If lvMain.SelectedItems.Count = 0 Then Exit Sub

        ' Editing keeps the row count, so only the sums need refreshing.
        frmEdit.ShowDialog()

        Display_SubtotalAndTotal()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        '----- 選択した明細を削除し、No.を振り直す -----
        Dim i As Integer

        If lvMain.SelectedItems.Count = 0 Then Exit Sub

        ' Only the first selected row goes, then every row is renumbered from 1; deleting row 2 of
        ' 3 leaves rows 1 and 2.
        lvMain.SelectedItems(0).Remove()
        For i = 0 To lvMain.Items.Count - 1
            lvMain.Items(i).Text = CStr(i + 1)
        Next

        Display_SubtotalAndTotal()
        lvMain_Num_Check()
        Enable_Check_Button()
    End Sub

    Private Sub txtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTemp.TextChanged
        Display_SubtotalAndTotal()
    End Sub

    Private Sub cmdHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHistory.Click
        '----- 明細を候補にして履歴の追加と削除の画面を表示する -----
        Dim objHistory As New TeltaRen.MO_Call_SettingHistoryData_Dialog
        Dim strResult() As String
        Dim strWork() As String
        Dim i, j As Integer

        ' 候補：行先/経路,交通手段,領収書,料金
        pub_iNewHistory = lvMain.Items.Count
        ReDim pub_strNewHistory(pub_iNewHistory - 1)
        For i = 0 To pub_iNewHistory - 1
            With lvMain.Items(i)
                pub_strNewHistory(i) = .SubItems(2).Text & "," & .SubItems(3).Text & "," & .SubItems(4).Text & "," & Change_Money_Strings(.SubItems(5).Text, False)
            End With
        Next

        objHistory.ErrorInfo_Title = strErrorInfo(0)
        objHistory.ErrorInfo_Text = strErrorInfo(1)
        strResult = objHistory.MO_Call_Dialog(pub_strNewHistory, My.Application.Info.DirectoryPath, "History.txt")

        ' 履歴ファイルが読めずにキャンセルした場合は Nothing が返る
        If strResult Is Nothing Then strResult = New String() {}

        pub_iRegHistory = strResult.Length
        ReDim pub_strRegHistory(pub_iRegHistory - 1, 3)
        For i = 0 To pub_iRegHistory - 1
            ' Columns 0 to 3 are read from each returned line, so each must hold at least four
            ' comma-separated fields.
            strWork = Split(strResult(i), ",")
            For j = 0 To 3
                pub_strRegHistory(i, j) = strWork(j)
            Next
        Next
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        '----- 明細と合計を帳票(Template.htm)へ差し込み、Report.htm を作成する -----
        Dim strKey() As String = {"No", "Date", "Goal", "Traffic", "Reciept", "Charge", "Note"}
        Dim strData(,) As String
        Dim i, j, n As Integer

        ' 明細ごとに7項目、その後に小計・仮払金・合計
        n = lvMain.Items.Count * 7
        ' With two rows n is 14, so strData runs from 0 to 16: keys $No1$ to $Note2$ at 0 to 13,
        ' then $Subtotal$, $Temp$ and $Total$.
        ReDim strData(n + 2, 1)
        For i = 0 To lvMain.Items.Count - 1
            For j = 0 To 6
                strData(i * 7 + j, 0) = "$" & strKey(j) & (i + 1) & "$"
                strData(i * 7 + j, 1) = lvMain.Items(i).SubItems(j).Text
            Next
        Next
        strData(n, 0) = "$Subtotal$"
        strData(n, 1) = lbSubtotal.Text
        strData(n + 1, 0) = "$Temp$"
        ' The advance goes in as typed, not in money form.
        strData(n + 1, 1) = txtTemp.Text
        strData(n + 2, 0) = "$Total$"
        strData(n + 2, 1) = lbTotal.Text

        ' n + 2 is the last index of strData, and the box shows whatever myReplaceData returns.
        MsgBox(myReplaceData(My.Application.Info.DirectoryPath & "\Template.htm", strData, n + 2, strErrorInfo, My.Application.Info.DirectoryPath & "\Report.htm"))
    End Sub

    Private Sub cmdVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVersion.Click
        frmVersion.ShowDialog()
    End Sub

End Class
