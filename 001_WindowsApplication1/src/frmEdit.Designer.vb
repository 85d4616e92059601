<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdit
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.calAdd = New System.Windows.Forms.MonthCalendar()
        Me.cbTraffic = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.RichTextBox()
        Me.cmdCalender = New System.Windows.Forms.Button()
        Me.lbNo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbReciept = New System.Windows.Forms.ComboBox()
        Me.txtCharge = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGoal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(205, 200)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'calAdd
        '
        Me.calAdd.Location = New System.Drawing.Point(101, 4)
        Me.calAdd.Name = "calAdd"
        Me.calAdd.TabIndex = 36
        '
        'cbTraffic
        '
        Me.cbTraffic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTraffic.FormattingEnabled = True
        Me.cbTraffic.Items.AddRange(New Object() {"電車", "タクシー", "バス", "飛行機", "船"})
        Me.cbTraffic.Location = New System.Drawing.Point(93, 58)
        Me.cbTraffic.Name = "cbTraffic"
        Me.cbTraffic.Size = New System.Drawing.Size(117, 20)
        Me.cbTraffic.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 12)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "備考(&N)"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(14, 109)
        Me.txtNote.MaxLength = 50
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(333, 84)
        Me.txtNote.TabIndex = 35
        Me.txtNote.Text = ""
        '
        'cmdCalender
        '
        Me.cmdCalender.Location = New System.Drawing.Point(101, 4)
        Me.cmdCalender.Name = "cmdCalender"
        Me.cmdCalender.Size = New System.Drawing.Size(141, 22)
        Me.cmdCalender.TabIndex = 23
        Me.cmdCalender.Text = "日付(&D)：2006/12/12"
        Me.cmdCalender.UseVisualStyleBackColor = True
        '
        'lbNo
        '
        Me.lbNo.AutoSize = True
        Me.lbNo.Location = New System.Drawing.Point(39, 9)
        Me.lbNo.Name = "lbNo"
        Me.lbNo.Size = New System.Drawing.Size(41, 12)
        Me.lbNo.TabIndex = 22
        Me.lbNo.Text = "111111"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 12)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "No."
        '
        'cbReciept
        '
        Me.cbReciept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbReciept.FormattingEnabled = True
        Me.cbReciept.Items.AddRange(New Object() {"有", "無"})
        Me.cbReciept.Location = New System.Drawing.Point(279, 58)
        Me.cbReciept.Name = "cbReciept"
        Me.cbReciept.Size = New System.Drawing.Size(68, 20)
        Me.cbReciept.TabIndex = 31
        '
        'txtCharge
        '
        Me.txtCharge.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCharge.Location = New System.Drawing.Point(279, 84)
        Me.txtCharge.MaxLength = 6
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(69, 19)
        Me.txtCharge.TabIndex = 33
        Me.txtCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(216, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 12)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "料金(&C)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(216, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 12)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "領収書(&R)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 12)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "交通手段(&T)"
        '
        'txtGoal
        '
        Me.txtGoal.Location = New System.Drawing.Point(93, 33)
        Me.txtGoal.MaxLength = 30
        Me.txtGoal.Name = "txtGoal"
        Me.txtGoal.Size = New System.Drawing.Size(255, 19)
        Me.txtGoal.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 12)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "行先/経路(&G)"
        '
        'frmEdit
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(363, 238)
        Me.Controls.Add(Me.calAdd)
        Me.Controls.Add(Me.cbTraffic)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.cmdCalender)
        Me.Controls.Add(Me.lbNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbReciept)
        Me.Controls.Add(Me.txtCharge)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtGoal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "交通費精算(Sample) - 編集"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents calAdd As System.Windows.Forms.MonthCalendar
    Friend WithEvents cbTraffic As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdCalender As System.Windows.Forms.Button
    Friend WithEvents lbNo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbReciept As System.Windows.Forms.ComboBox
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtGoal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
