''' <summary>
''' Exposes a COM-visible entry point that loads a history text file into shared module state, shows
''' the history form modally, and then returns the shared history array. ErrorInfo_Title and
''' ErrorInfo_Text are copied into the shared error info on each call, so callers set them
''' beforehand.
''' </summary>
<ComClass(MO_Call_SettingHistoryData_Dialog.ClassId, MO_Call_SettingHistoryData_Dialog.InterfaceId, MO_Call_SettingHistoryData_Dialog.EventsId)> _
Public Class MO_Call_SettingHistoryData_Dialog

#Region "COM GUIDs"
    Public Const ClassId As String = "a1a3ec8b-9393-4a3a-877f-e88ce4bb79c5"
    Public Const InterfaceId As String = "12b9a0e1-3daf-4be3-b8e5-25973d3fc9c3"
    Public Const EventsId As String = "0148ffe2-8812-484e-8ebd-1f714fd467c7"
#End Region

    Public ErrorInfo_Title As String
    Public ErrorInfo_Text As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Function MO_Call_Dialog(ByVal NewData() As String, ByVal HistoryFilePath As String, ByVal HistoryFileName As String) As String()

        Dim frmHis As New frmHistory

        gl_strFilePath = HistoryFilePath
        gl_strFileName = HistoryFileName
        gl_strErrorInfo(0) = ErrorInfo_Title
        gl_strErrorInfo(1) = ErrorInfo_Text

        gl_strCandidateData = NewData
        ' This holds the last index, not the count: three entries give 2, and an empty array gives
        ' -1.
        gl_iCandidateData = UBound(gl_strCandidateData)

        If InStrRev(gl_strFilePath, "\") <> Len(gl_strFilePath) Then gl_strFilePath = gl_strFilePath & "\"

        Dim strMsgFilePath As String = gl_strFilePath & gl_strFileName
        gl_strHistoryData = Nothing
        gl_iHistoryData = 0
        gl_iHistoryData = FileIO.myReadTextData(strMsgFilePath, gl_strHistoryData, gl_strErrorInfo)

        frmHis.ShowDialog()
        frmHis.Dispose()

        ' This returns whatever the shared array holds once the dialog closes, and Set_Latest_Info
        ' may have replaced it.
        Return gl_strHistoryData

    End Function


End Class
