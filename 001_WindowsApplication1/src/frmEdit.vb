''' <summary>
''' Edit dialog for the row currently selected in frmMain.lvMain: Load copies subitems 0–6 into the
''' controls, OK writes subitems 1–6 back and closes with DialogResult OK, and Cancel closes without
''' writing. A row must be selected when the form opens and when OK is clicked. The date is chosen
''' from a hidden calendar that the date button shows, and it is stored in that button's caption
''' after a fixed prefix.
''' </summary>
Public Class frmEdit

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With frmMain.lvMain.SelectedItems(0)
            ' Skips the 7-character prefix "日付(&D)：", so only the date text after it is stored.
            .SubItems(1).Text = Mid(cmdCalender.Text, 8)
            .SubItems(2).Text = txtGoal.Text
            .SubItems(3).Text = cbTraffic.Text
            .SubItems(4).Text = cbReciept.Text
            ' Paired with the False call in Load, which fills the box from this subitem.
            .SubItems(5).Text = Change_Money_Strings(txtCharge.Text, True)
            .SubItems(6).Text = txtNote.Text
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With frmMain.lvMain.SelectedItems(0)
            lbNo.Text = .SubItems(0).Text
            calAdd.Visible = False
            cmdCalender.Text = "日付(&D)：" & .SubItems(1).Text
            ' CDate throws if the subitem text is not a readable date.
            calAdd.SelectionStart = CDate(.SubItems(1).Text)
            txtGoal.Text = .SubItems(2).Text
            cbTraffic.Text = .SubItems(3).Text
            cbReciept.Text = .SubItems(4).Text
            txtCharge.Text = Change_Money_Strings(.SubItems(5).Text, False)
            txtNote.Text = .SubItems(6).Text
        End With
    End Sub


    Private Sub cmdCalender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalender.Click
        calAdd.Visible = True
    End Sub

    Private Sub calAdd_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calAdd.DateSelected
        calAdd.Visible = False
        ' Keeps the same prefix so OK's Mid(…, 8) still extracts only the date.
        cmdCalender.Text = "日付(&D)：" & CStr(e.Start)
    End Sub

    Private Sub txtCharge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.TextChanged
        Dim NUM As String, STR As String, i As Integer

        'エラーチェック(数字のみ入力チェック)
        NUM = "0123456789"
        For i = 1 To Len(txtCharge.Text) Step 1
            STR = Mid(txtCharge.Text, i, 1)
            ' Any character outside 0–9 shows a message and undoes the last edit.
            If InStr(NUM, STR) = 0 Then
                MsgBox("数値以外の文字が入力されたので元に戻します。")
                txtCharge.Undo()
            End If
        Next

        If Len(txtCharge.Text) > 6 Then
            MsgBox("7桁以上の数値は入力できません。")
            ' Setting Text re-raises TextChanged; that pass sees 6 characters and does nothing
            ' more.
            txtCharge.Text = Mid(txtCharge.Text, 1, 6)
        End If
    End Sub

    Private Sub txtGoal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGoal.TextChanged
        If txtGoal.TextLength > 30 Then
            MsgBox("31文字以上の文字列を入力できません")
            ' Truncating re-raises TextChanged, which then finds 30 characters and passes.
            txtGoal.Text = Mid(txtGoal.Text, 1, 30)
            Exit Sub
        End If
    End Sub

    Private Sub txtNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNote.TextChanged
        If txtNote.TextLength > 50 Then
            MsgBox("51文字以上の文字列を入力できません")
            txtNote.Text = Mid(txtNote.Text, 1, 50)
            Exit Sub
        End If
    End Sub
End Class
