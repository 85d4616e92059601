Module FileIO

    ''' <summary>
    ''' Reads every line of the file into strData and returns how many; 0 when it can't be read.
    ''' </summary>
    Function myReadTextData(ByRef strFileName As String, ByRef strData() As String, ByVal strErrorInfo() As String) As Integer

        Try
            strData = IO.File.ReadAllLines(strFileName)
            Return strData.Length
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Writes each element of strData as a line and returns how many.
    ''' </summary>
    Function myWriteTextData(ByRef strFileName As String, ByRef strData() As String, ByRef strErrorInfo() As String) As Integer

        IO.File.WriteAllLines(strFileName, strData)
        Return strData.Length

    End Function

End Module
