<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.cmdUp = New System.Windows.Forms.Button
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.lvRegHistory = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.cmdRegist = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdHistory_Up = New System.Windows.Forms.Button
        Me.cmdHistory_Down = New System.Windows.Forms.Button
        Me.cmdHistory_Del = New System.Windows.Forms.Button
        Me.lvHistory_Reg = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdHistory_Add = New System.Windows.Forms.Button
        Me.lvHistory_New = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.Label4 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 59.35829!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.64171!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(266, 555)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(198, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(111, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "保存して閉じる(&S)"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(124, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'cmdDown
        '
        Me.cmdDown.Location = New System.Drawing.Point(422, 523)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(39, 21)
        Me.cmdDown.TabIndex = 16
        Me.cmdDown.Text = "▼"
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(14, 523)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(188, 21)
        Me.cmdRemove.TabIndex = 15
        Me.cmdRemove.Text = "選択した項目を履歴から削除(&D)"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "交通手段"
        Me.ColumnHeader6.Width = 67
        '
        'cmdUp
        '
        Me.cmdUp.Location = New System.Drawing.Point(377, 523)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(39, 21)
        Me.cmdUp.TabIndex = 17
        Me.cmdUp.Text = "▲"
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "行先/経路"
        Me.ColumnHeader5.Width = 255
        '
        'lvRegHistory
        '
        Me.lvRegHistory.CheckBoxes = True
        Me.lvRegHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvRegHistory.FullRowSelect = True
        Me.lvRegHistory.GridLines = True
        Me.lvRegHistory.Location = New System.Drawing.Point(14, 299)
        Me.lvRegHistory.Name = "lvRegHistory"
        Me.lvRegHistory.Size = New System.Drawing.Size(448, 218)
        Me.lvRegHistory.TabIndex = 14
        Me.lvRegHistory.UseCompatibleStateImageBehavior = False
        Me.lvRegHistory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "領収書"
        Me.ColumnHeader7.Width = 54
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "金額"
        Me.ColumnHeader8.Width = 68
        '
        'cmdRegist
        '
        Me.cmdRegist.Location = New System.Drawing.Point(14, 249)
        Me.cmdRegist.Name = "cmdRegist"
        Me.cmdRegist.Size = New System.Drawing.Size(188, 21)
        Me.cmdRegist.TabIndex = 12
        Me.cmdRegist.Text = "選択した項目を履歴へ追加(&A)"
        Me.cmdRegist.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 284)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "現在の履歴(&N)："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "履歴の候補(&C)："
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.Location = New System.Drawing.Point(9, 39)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 21)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "保存して閉じる(&S)"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.27451!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.72549!))
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(130, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 21)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "キャンセル"
        '
        'cmdHistory_Up
        '
        Me.cmdHistory_Up.Location = New System.Drawing.Point(375, 522)
        Me.cmdHistory_Up.Name = "cmdHistory_Up"
        Me.cmdHistory_Up.Size = New System.Drawing.Size(39, 21)
        Me.cmdHistory_Up.TabIndex = 15
        Me.cmdHistory_Up.Text = "▲"
        Me.cmdHistory_Up.UseVisualStyleBackColor = True
        '
        'cmdHistory_Down
        '
        Me.cmdHistory_Down.Location = New System.Drawing.Point(420, 522)
        Me.cmdHistory_Down.Name = "cmdHistory_Down"
        Me.cmdHistory_Down.Size = New System.Drawing.Size(39, 21)
        Me.cmdHistory_Down.TabIndex = 16
        Me.cmdHistory_Down.Text = "▼"
        Me.cmdHistory_Down.UseVisualStyleBackColor = True
        '
        'cmdHistory_Del
        '
        Me.cmdHistory_Del.Location = New System.Drawing.Point(12, 522)
        Me.cmdHistory_Del.Name = "cmdHistory_Del"
        Me.cmdHistory_Del.Size = New System.Drawing.Size(188, 21)
        Me.cmdHistory_Del.TabIndex = 14
        Me.cmdHistory_Del.Text = "選択した項目を履歴から削除(&D)"
        Me.cmdHistory_Del.UseVisualStyleBackColor = True
        '
        'lvHistory_Reg
        '
        Me.lvHistory_Reg.CheckBoxes = True
        Me.lvHistory_Reg.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvHistory_Reg.FullRowSelect = True
        Me.lvHistory_Reg.GridLines = True
        Me.lvHistory_Reg.HideSelection = False
        Me.lvHistory_Reg.Location = New System.Drawing.Point(12, 298)
        Me.lvHistory_Reg.MultiSelect = False
        Me.lvHistory_Reg.Name = "lvHistory_Reg"
        Me.lvHistory_Reg.Size = New System.Drawing.Size(448, 218)
        Me.lvHistory_Reg.TabIndex = 13
        Me.lvHistory_Reg.UseCompatibleStateImageBehavior = False
        Me.lvHistory_Reg.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "行先/経路"
        Me.ColumnHeader1.Width = 255
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "交通手段"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 67
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "領収書"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 54
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "金額"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 68
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 283)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "現在の履歴(&N)："
        '
        'cmdHistory_Add
        '
        Me.cmdHistory_Add.Location = New System.Drawing.Point(12, 248)
        Me.cmdHistory_Add.Name = "cmdHistory_Add"
        Me.cmdHistory_Add.Size = New System.Drawing.Size(188, 21)
        Me.cmdHistory_Add.TabIndex = 11
        Me.cmdHistory_Add.Text = "選択した項目を履歴へ追加(&A)"
        Me.cmdHistory_Add.UseVisualStyleBackColor = True
        '
        'lvHistory_New
        '
        Me.lvHistory_New.CheckBoxes = True
        Me.lvHistory_New.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lvHistory_New.FullRowSelect = True
        Me.lvHistory_New.GridLines = True
        Me.lvHistory_New.HideSelection = False
        Me.lvHistory_New.Location = New System.Drawing.Point(12, 24)
        Me.lvHistory_New.MultiSelect = False
        Me.lvHistory_New.Name = "lvHistory_New"
        Me.lvHistory_New.Size = New System.Drawing.Size(448, 218)
        Me.lvHistory_New.TabIndex = 10
        Me.lvHistory_New.UseCompatibleStateImageBehavior = False
        Me.lvHistory_New.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "行先/経路"
        Me.ColumnHeader9.Width = 255
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "交通手段"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 67
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "領収書"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 54
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "金額"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader12.Width = 68
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "履歴の候補(&C)："
        '
        'frmHistory
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(476, 593)
        Me.Controls.Add(Me.cmdHistory_Up)
        Me.Controls.Add(Me.cmdHistory_Down)
        Me.Controls.Add(Me.cmdHistory_Del)
        Me.Controls.Add(Me.lvHistory_Reg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdHistory_Add)
        Me.Controls.Add(Me.lvHistory_New)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "交通費精算(Sample) - 履歴の追加と削除"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRegHistory As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdRegist As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdHistory_Up As System.Windows.Forms.Button
    Friend WithEvents cmdHistory_Down As System.Windows.Forms.Button
    Friend WithEvents cmdHistory_Del As System.Windows.Forms.Button
    Friend WithEvents lvHistory_Reg As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdHistory_Add As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lvHistory_New As System.Windows.Forms.ListView
End Class
