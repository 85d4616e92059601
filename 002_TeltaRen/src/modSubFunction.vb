' Moves rows between the shared arrays and two list views. The registered list is filled first,
' because candidate filtering compares against its items. Set_Latest_Info writes both lists back
' as comma-joined four-field rows.
Imports System.Windows.Forms

Module modSubFunction

    Sub Init_lvHistory_Reg(ByVal lvHistory As ListView)

        Dim strArrayFormat(3) As String

        lvHistory.Items.Clear()

        ' With no history loaded, the list is only cleared.
        If gl_iHistoryData = 0 Then

        Else
            strArrayFormat(0) = ""
            strArrayFormat(1) = ""
            strArrayFormat(2) = ""
            ' Only the amount column gets a display pattern, the same one Change_Money_Strings
            ' uses when its flag is True.
            strArrayFormat(3) = "\\###,###,##0"

            Control_Listview.myInitListItem(lvHistory, gl_iHistoryData, gl_strHistoryData, strArrayFormat)

        End If

    End Sub

    Sub Init_lvHistory_New(ByVal lvNew As ListView, ByVal lvReg As ListView)

        Dim strHisCol(3) As String
        Dim i, j As Integer

        lvNew.Items.Clear()

        For i = 0 To gl_iCandidateData
            strHisCol = Split(gl_strCandidateData(i), ",")
            For j = 0 To lvReg.Items.Count - 1
                ' Each registered row is rebuilt with its amount turned back into plain digits, so
                ' a stored candidate such as "a,b,c,1200" matches its formatted registered twin.
                If (Join(strHisCol, ",") = String.Concat(New String() {lvReg.Items(j).Text, ",", lvReg.Items(j).SubItems(1).Text, ",", lvReg.Items(j).SubItems(2).Text, ",", Change_Money_Strings(lvReg.Items(j).SubItems(3).Text, False)})) Then
                    GoTo Next_Candidate
                End If
            Next j
            strHisCol(3) = Change_Money_Strings(strHisCol(3), True)
            lvNew.Items.Add(New ListViewItem(strHisCol))
Next_Candidate:
        Next

    End Sub

    Sub Set_Latest_Info(ByVal lvNew As ListView, ByVal lvReg As ListView)

        Dim i As Integer

        ' Set Latest Data
        gl_strCandidateData = Nothing
        ReDim gl_strCandidateData(lvNew.Items.Count - 1)
        gl_iCandidateData = lvNew.Items.Count - 1

        For i = 0 To lvNew.Items.Count - 1
            gl_strCandidateData(i) = lvNew.Items(i).Text & "," & lvNew.Items(i).SubItems(1).Text & "," & lvNew.Items(i).SubItems(2).Text & "," & lvNew.Items(i).SubItems(3).Text
        Next

        gl_strHistoryData = Nothing
        ReDim gl_strHistoryData(lvReg.Items.Count - 1)
        ' This stores a count, unlike the candidate counter above, which stores a last index.
        gl_iHistoryData = lvReg.Items.Count

        For i = 0 To lvReg.Items.Count - 1
            gl_strHistoryData(i) = lvReg.Items(i).Text & "," & lvReg.Items(i).SubItems(1).Text & "," & lvReg.Items(i).SubItems(2).Text & "," & lvReg.Items(i).SubItems(3).Text
        Next


    End Sub

    Function Change_Money_Strings(ByVal strData As String, ByVal blFlag As Boolean) As String

        ' An empty string also compares equal to Nothing here, so both are treated as zero.
        If strData = Nothing Then strData = "0"

        If blFlag = True Then
            Change_Money_Strings = Format(CInt(strData), "\\###,###,##0")
        Else
            ' This gives plain digits without separators, so 1200 stays "1200".
            Change_Money_Strings = Format(CInt(strData), "########0")
        End If


    End Function

End Module
