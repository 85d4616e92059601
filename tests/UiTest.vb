Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs a test as the program runs it: on a thread of its own, after the program's Startup (which
''' sets "\" as the currency symbol). My.Application and My.Forms are kept per thread, so each test
''' gets a new frmMain, shown as the start shows it.
''' </summary>
Friend Module UiTest

    Private failure As ExceptionDispatchInfo

    ''' <summary>The folder of WindowsApplication1.exe, where the program keeps its files.</summary>
    Friend ReadOnly ProgramFolder As String = IO.Path.GetDirectoryName(GetType(WindowsApplication1.frmMain).Assembly.Location)

    Sub Run(ByVal body As Action)
        failure = Nothing
        Dim t As New Threading.Thread(
            Sub()
                Try
                    GetType(WindowsFormsApplicationBase).GetMethod("OnStartup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Global.WindowsApplication1.My.Application, {New StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
                    body()
                Catch ex As Exception
                    If failure Is Nothing Then failure = ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub)
        t.IsBackground = True
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("a dialog was left open")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Starts the main window as the start does and returns it.</summary>
    Function ShowMain() As WindowsApplication1.frmMain
        Dim f As WindowsApplication1.frmMain = Global.WindowsApplication1.My.Forms.frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>Acts on the next modal form of type T to be shown, from inside its modal loop, as a user would.</summary>
    Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim shown As Form() = (From x As Form In Application.OpenForms Where x.Visible).ToArray()
        Dim tm As New Timer With {.Interval = 20}
        AddHandler tm.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not shown.Contains(x))
                If f Is Nothing Then Exit Sub
                tm.Dispose()
                Try
                    act(f)
                Catch ex As Exception
                    If failure Is Nothing Then failure = ExceptionDispatchInfo.Capture(ex)
                    f.Close()
                End Try
            End Sub
        tm.Start()
    End Sub

End Module
