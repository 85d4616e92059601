Module Control_Listview

    ''' <summary>
    ''' Adds the first iLineNum lines, split at commas, as rows; a column whose format entry is not
    ''' empty is shown through Format with that style, e.g. 1234 with "\\###,###,##0" as \1,234.
    ''' </summary>
    Sub myInitListItem(ByRef objListView As Object, ByRef iLineNum As Integer, ByRef strData() As String, ByRef strFormat() As String)

        Dim i, j As Integer
        Dim strWork() As String

        With CType(objListView, ListView)
            For i = 0 To iLineNum - 1
                strWork = Split(strData(i), ",")
                For j = 0 To UBound(strWork)
                    If strFormat(j) <> "" Then strWork(j) = Format(Val(strWork(j)), strFormat(j))
                Next
                .Items.Add(New ListViewItem(strWork))
            Next
        End With

    End Sub

End Module
