''' <summary>
''' Lets the user edit a registered history list held in lvHistory_Reg. Checked candidate rows are
''' copied into the registered list and removed from the candidates, checked registered rows are
''' removed, and the first selected registered row can be moved up or down. On load both lists are
''' filled through Init_lvHistory_Reg and Init_lvHistory_New, and Init_lvHistory_New runs again
''' after a removal. Only OK writes anything back: it rebuilds gl_strHistoryData, sets
''' gl_iHistoryData and writes the array to gl_strFilePath &amp; gl_strFileName, while Cancel closes
''' without saving. Every row is read as text plus three subitems, so each must have four columns.
''' </summary>
Public Class frmHistory

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '----- 交通費精算(Sample) - プロジェクトの履歴を保存する場合 -----
        Dim i As Integer
        Dim strTemp As String

        ' With zero rows this ReDims to bound -1, an empty array, so the loop below is skipped and
        ' an empty list is written.
        ReDim gl_strHistoryData(lvHistory_Reg.Items.Count - 1)

        With lvHistory_Reg
            ' 履歴データ項目一覧への書き込み処理
            For i = 0 To UBound(gl_strHistoryData)
                ' Each row becomes four comma-joined fields in column order; the fourth column
                ' goes through Change_Money_Strings with False before being stored.
                gl_strHistoryData(i) = .Items(i).Text & "," & .Items(i).SubItems(1).Text & "," & .Items(i).SubItems(2).Text & "," & Change_Money_Strings(.Items(i).SubItems(3).Text, False)
            Next
        End With

        ' After a For loop the counter is one past UBound, so it equals the row count; for
        ' example, 3 rows leave i = 3, and zero rows leave it at 0.
        gl_iHistoryData = i

        strTemp = gl_strFilePath & gl_strFileName

        ' セクション情報の履歴データの書き込み処理
        myWriteTextData(strTemp, gl_strHistoryData, gl_strErrorInfo)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Init_lvHistory_Reg(lvHistory_Reg)
        ' The Up and Down handlers act on the selected row, so this gives them a starting
        ' selection.
        If lvHistory_Reg.Items.Count > 0 Then lvHistory_Reg.Items(0).Selected = True
        Init_lvHistory_New(lvHistory_New, lvHistory_Reg)
        If lvHistory_New.Items.Count > 0 Then lvHistory_New.Items(0).Selected = True

    End Sub

    Private Sub cmdHistory_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHistory_Add.Click
        '----- 交通費精算(Sample) - 選択した情報を履歴へ設定する場合 -----
        Dim i As Integer
        Dim j As Integer
        Dim strTemp() As String


        If lvHistory_New.Items.Count = 0 Then
            Exit Sub
        End If

        ' One slot per column, reused for each checked row; the ListViewItem string-array
        ' constructor uses the first element as text and the rest as subitems.
        ReDim strTemp(3)

        '------------------------------------------------------------
        ' 選択した項目を履歴へ追加
        For i = 0 To lvHistory_New.Items.Count - 1
            If lvHistory_New.Items(i).Checked Then
                strTemp(0) = lvHistory_New.Items(i).Text
                strTemp(1) = lvHistory_New.Items(i).SubItems(1).Text
                strTemp(2) = lvHistory_New.Items(i).SubItems(2).Text
                strTemp(3) = lvHistory_New.Items(i).SubItems(3).Text
                lvHistory_Reg.Items.Add(New ListViewItem(strTemp))
            End If
        Next
        ' j counts removed rows. The For bound is fixed when the loop starts, so i is the original
        ' position and i - j the current one; for example, with A and B of A,B,C checked, index 0
        ' is removed twice, then C is tested at index 0.
        j = 0
        ' 選択した項目を候補から削除
        For i = 0 To lvHistory_New.Items.Count - 1
            If lvHistory_New.Items(i - j).Checked Then
                lvHistory_New.Items.Item(i - j).Remove()
                j = j + 1
            End If
        Next

    End Sub

    Private Sub cmdHistory_Del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHistory_Del.Click
        '----- 交通費精算(Sample) - 選択状態の目的地を履歴から移動する場合 -----
        Dim i As Integer
        Dim j As Integer

        If lvHistory_Reg.Items.Count = 0 Then
            Exit Sub
        End If

        j = 0
        i = 0

        ' Uses the same i - j indexing as the add handler, but tests the end by hand so the loop
        ' stops once i - j passes the last remaining index.
        Do

            ' 全ての項目を処理した場合
            If lvHistory_Reg.Items.Count = 0 Or i - j > lvHistory_Reg.Items.Count - 1 Then
                Exit Do
            End If

            ' 選択されていた場合
            If lvHistory_Reg.Items(i - j).Checked Then
                ' 履歴から選択した項目を除外
                lvHistory_Reg.Items.Item(i - j).Remove()
                j = j + 1
            End If

            i = i + 1
        Loop

        ' The candidate list is reinitialized against the shortened registered list, the same call
        ' made on load.
        Init_lvHistory_New(lvHistory_New, lvHistory_Reg)

    End Sub

    Private Sub cmdHistory_Up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHistory_Up.Click
        '----- 交通費精算(Sample) - 選択状態の項目を上に移動する場合 -----
        Dim i As Integer

        With lvHistory_Reg

            ' 項目がない場合
            If .Items.Count = 0 Then Exit Sub

            ' If the top row is selected, nothing moves, even when other rows are also selected.
            If .Items(0).Selected Then
                ' 最初の位置の場合
                Exit Sub
            End If

            If .SelectedItems.Count = 0 Then
                ' 選択されていない場合
                Exit Sub
            End If

            Dim strTemp(3) As String

            '------------------------------------------------------------
            ' 選択されている項目を1つ上に移動
            For i = 0 To .Items.Count - 1
                ' 選択されていた場合
                If .Items(i).Selected Then
                    strTemp(0) = .Items(i).SubItems(0).Text
                    strTemp(1) = .Items(i).SubItems(1).Text
                    strTemp(2) = .Items(i).SubItems(2).Text
                    strTemp(3) = .Items(i).SubItems(3).Text
                    ' Only the first selected row moves, and it is rebuilt as a new item at i - 1,
                    ' so its checked state is not carried over.
                    .Items.Item(i).Remove()
                    .Items.Insert(i - 1, strTemp(0))
                    .Items.Item(i - 1).SubItems.Add(strTemp(1))
                    .Items.Item(i - 1).SubItems.Add(strTemp(2))
                    .Items.Item(i - 1).SubItems.Add(strTemp(3))
                    Exit For
                End If
            Next
            '------------------------------------------------------------
            ' 選択した項目を移動した行を選択した状態にする
            .Items.Item(i - 1).Selected = True
            .Focus()

        End With

    End Sub

    Private Sub cmdHistory_Down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHistory_Down.Click
        '----- 交通費精算(Sample) - 選択状態の項目を下に移動する場合 -----
        Dim i As Integer

        With lvHistory_Reg

            ' 項目がない場合
            If .Items.Count = 0 Then Exit Sub

            ' 最後の位置の場合
            If .Items(.Items.Count - 1).Selected Then Exit Sub

            If .SelectedItems.Count = 0 Then
                ' 選択されていない場合
                Exit Sub
            End If

            Dim strTemp(3) As String

            '------------------------------------------------------------
            ' 選択されている項目を1つ下に移動
            For i = 0 To .Items.Count - 1
                ' 選択されていた場合
                If .Items(i).Selected Then
                    strTemp(0) = .Items(i).SubItems(0).Text
                    strTemp(1) = .Items(i).SubItems(1).Text
                    strTemp(2) = .Items(i).SubItems(2).Text
                    strTemp(3) = .Items(i).SubItems(3).Text
                    ' After RemoveAt(i) the next row shifts up to i, so inserting at i + 1 puts
                    ' the moved row just below it.
                    .Items.RemoveAt(i)
                    .Items.Insert(i + 1, strTemp(0))
                    .Items.Item(i + 1).SubItems.Add(strTemp(1))
                    .Items.Item(i + 1).SubItems.Add(strTemp(2))
                    .Items.Item(i + 1).SubItems.Add(strTemp(3))
                    Exit For
                End If
            Next

            '------------------------------------------------------------
            ' 選択した項目を移動した行を選択した状態にする
            .Items.Item(i + 1).Selected = True
            .Focus()
        End With

    End Sub

End Class
