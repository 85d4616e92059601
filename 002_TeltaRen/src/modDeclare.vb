''' <summary>
''' Holds the shared dialog state; the candidate counter stores a last index, while the history
''' counter stores an item count.
''' </summary>
Module modDeclare

    Public gl_strFilePath As String
    Public gl_strFileName As String
    Public gl_strErrorInfo(1) As String

    Public gl_strCandidateData() As String
    Public gl_iCandidateData As Integer

    Public gl_strHistoryData() As String
    Public gl_iHistoryData As Integer

End Module
