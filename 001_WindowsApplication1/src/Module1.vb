' Shared helpers for the main form: reading and writing line-based text files, filling a template
' file by key replacement, loading comma-separated rows into a ListView, and recomputing the
' totals and button states of frmMain. Every file routine uses file number 1, so only one of them
' can have a file open at a time. When the list is lvMain, rows added by myInitListItem carry an
' amount in column 5 formatted by Change_Money_Strings, and Display_SubtotalAndTotal sums that
' column. The button checks read only the current item count of frmMain.lvMain.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32


Module Module1
    '------------------------------------------------------------
    ' 機能：過去の履歴データを格納する為の変数
    '------------------------------------------------------------
    Public pub_strRegHistory(,) As String
    Public pub_iRegHistory As Short


    '------------------------------------------------------------
    '機能：登録する新規データを格納する為の変数
    '------------------------------------------------------------
    Public pub_strNewHistory() As String
    Public pub_iNewHistory As Short


    ''------------------------------------------------------------
    '機能：履歴データからを読み込む
    ''------------------------------------------------------------
    Public Function myReadTextData(ByRef strFileName As String, _
                                    ByRef strData() As String, _
                                    ByVal strErrorInfo() As String) As Integer


        Dim lngMaxLine As Integer '行数
        ' Any failure jumps to PROC_ERR and returns the 0 set below, not a partial count.
        On Error GoTo PROC_ERR


        myReadTextData = 0

        ' An empty file still leaves one empty element, so callers must rely on the returned count
        ' rather than UBound.
        ReDim strData(0)

        FileOpen(1, strFileName, OpenMode.Input, , , 32000)

        lngMaxLine = 0
        Do While EOF(1) = False
            ' Index 0 already exists from the ReDim above, so the array grows by one element only
            ' from the second line on.
            If lngMaxLine <> 0 Then
                ReDim Preserve strData(0 To lngMaxLine)
            End If

            strData(lngMaxLine) = LineInput(1)

            lngMaxLine = lngMaxLine + 1
        Loop

        FileClose(1)

        ' The count is the number of lines read, which is UBound(strData) + 1 when the file is not
        ' empty.
        myReadTextData = lngMaxLine

        Exit Function

PROC_ERR:
        Exit Function
    End Function

    ''------------------------------------------------------------
    '機能：履歴データを外部ファイルへ書込
    ''------------------------------------------------------------
    Public Function myWriteTextData(ByRef strFileName As String, _
                                    ByRef strData() As String, _
                                    ByRef strErrorInfo() As String) As Integer


        Dim i As Integer '行数

        myWriteTextData = 0

        FileOpen(1, strFileName, OpenMode.Output, , , 32000)

        ' Writes every element, including an empty trailing one left by myReadTextData on an empty
        ' file.
        For i = 0 To UBound(strData)
            PrintLine(1, strData(i))
        Next

        FileClose(1)

        ' After the loop i is one past UBound, so three elements return 3.
        myWriteTextData = i
    End Function

    ''------------------------------------------------------------
    ''機能：見積書を変更する
    ''------------------------------------------------------------
    Public Function myReplaceData(ByVal strFileName As String, _
                                    ByVal strData(,) As String, _
                                    ByVal iDataNum As Integer, _
                                    ByVal strErrorInfo() As String, _
                                    ByVal strTartgetFile As String _
                                    ) As String


        Dim i As Integer, j As Integer
        Dim strTextData() As String


        On Error GoTo PROC_ERR


        myReplaceData = Nothing

        ReDim strTextData(0)

        '帳票定型文ファイルをすべて読み込み
        myReplaceData = 0

        FileOpen(1, strFileName, OpenMode.Input, , , 32000)
        i = 0
        Do while EOF(1) = False
            If i <> 0 Then
                        ReDim Preserve strTextData(0 To i)
            End If
            strTextData(i) = LineInput(1)
            i = i + 1
        Loop
        FileClose(1)

        ' The loop is inclusive, so strData needs iDataNum + 1 rows of key/value pairs.
        For i = 0 To iDataNum
            For j = 0 To UBound(strTextData)
                ' Each key changes only the first template line that contains it; Exit For then
                ' moves on to the next key.
                If InStr(strTextData(j), strData(i, 0)) <> 0 Then
                            strTextData(j) = Replace(strTextData(j), strData(i, 0), strData(i, 1))

                    'visibility : hidden; を消す
                    strTextData(j) = Replace(strTextData(j), "visibility : hidden;", "")


                    Exit For
                End If

            Next j
        Next

        FileOpen(1, strTartgetFile, OpenMode.Output, , , 32000)
        For i = 0 To UBound(strTextData)
            PrintLine(1, strTextData(i))
        Next

        FileClose(1)

        ' The returned path signals success; callers can compare it with "0".
        myReplaceData = strTartgetFile

        Exit Function

PROC_ERR:
        Exit Function
    End Function

    ''------------------------------------------------------------
    ''機能：ListViewコントロールを初期化する
    ''------------------------------------------------------------
    Public Sub myInitListItem(ByRef objListView As Object, _
                                    ByRef iLineNum As Short, _
                                    ByRef strData() As String, _
                                    ByRef strFormat() As String _
                          )

        Dim i As Short
        Dim strWork() As String

        '変換キーを取得する為の配列

        With CType(objListView, System.Windows.Forms.ListView)
            '-----------------------------------------
            'ListViewMainの内容を作成する
            '-----------------------------------------
            For i = 0 To iLineNum - 1
                ' Each line must split into at least seven fields, or indexes 5 and 6 raise an
                ' error, which is not caught here.
                strWork = Split(strData(i), ",")

                ' Column 5 is shown as a formatted amount, for example 1234567 becomes grouped as
                ' 1,234,567 with the prefix character.
                strWork(5) = Change_Money_Strings(strWork(5), True)
                If InStr(strWork(6), "$moLf") > 0 Then
                    ' The stored marker stands for a line break, restored here so the cell shows
                    ' multiple lines.
                    strWork(6) = Replace(strWork(6), "$moLf", vbLf)
                End If

                .Items.Add(New System.Windows.Forms.ListViewItem(strWork))
            Next
        End With

    End Sub

    ''' -----------------------------------------------------------------------------------------
    ''' 機能：小計と合計を表示する
    ''' -----------------------------------------------------------------------------------------
    Public Sub Display_SubtotalAndTotal()
        Dim SubTotal As Integer

        On Error GoTo PROC_ERR
        With frmMain.lvMain
            '小計の計算
            If .Items.Count = 0 Then
                frmMain.lbSubtotal.Text = "0"
                'Totalの計算
                frmMain.lbTotal.Text = "0"
            Else

                SubTotal = 0
                For i As Integer = 0 To .Items.Count - 1
                    'ListView1に保存されている内容をすべて足し込む
                    SubTotal = SubTotal + CInt(.Items(i).SubItems(5).Text)
                Next


                frmMain.lbSubtotal.Text = Change_Money_Strings(SubTotal, True)
            End If

            Dim Advance As Integer
            'Totalの計算
            Dim Total As Integer

            ' A blank advance field counts as 0; a non-numeric one makes CInt fail and shows the
            ' error message.
            If frmMain.txtTemp.Text = Nothing Then
                Advance = 0
            Else
                Advance = CInt(frmMain.txtTemp.Text)
            End If

            ' For example a subtotal of 10000 and an advance of 3000 give 7000 in black, and an
            ' advance of 12000 gives -2000 in red.
            Total = SubTotal - Advance

            If Total >= 0 Then
                frmMain.lbTotal.ForeColor = Color.Black
            Else
                frmMain.lbTotal.ForeColor = Color.Red
            End If

            frmMain.lbTotal.Text = Change_Money_Strings(Total, True)

        End With

        Exit Sub

PROC_ERR:
        MsgBox("小計・合計を計算できません。" & vbCrLf & Err.Description)
        Exit Sub

    End Sub

    ''' -----------------------------------------------------------------------------------------
    ''' 機能：表示明細数により、「追加」ボタンの表示を制御する
    ''' -----------------------------------------------------------------------------------------
    Public Sub lvMain_Num_Check()

        With frmMain.lvMain

            ' Adding stops at 25 rows and is allowed again once a row is removed.
            If .Items.Count >= 25 Then
                frmMain.cmdAdd.Enabled = False
            Else
                frmMain.cmdAdd.Enabled = True
            End If

        End With

    End Sub


    ''------------------------------------------------------------
    ''機能：金額をの整形をして返す
    ''------------------------------------------------------------
    Public Function Change_Money_Strings(ByVal strData As String, ByVal blFlag As Boolean) As String
        ' A Nothing or empty amount is treated as zero, so the result is always a number.
        If strData = Nothing Then
            strData = "0"
        End If

        ' True adds thousands grouping and a literal prefix character; False gives plain digits
        ' with no grouping.
        If blFlag = True Then
            Change_Money_Strings = Format(CInt(strData), "\\###,###,##0")

        Else
            Change_Money_Strings = Format(CInt(strData), "########0")
        End If

    End Function

    ''------------------------------------------------------------
    ''機能：履歴ボタンの表示を
    ''------------------------------------------------------------
    Public Sub Enable_Check_Button()

        With frmMain.lvMain

            ' The history button is enabled only while the list has at least one row.
            If .Items.Count = 0 Then
                frmMain.cmdHistory.Enabled = False
            Else
                frmMain.cmdHistory.Enabled = True
            End If
        End With
    End Sub

End Module
