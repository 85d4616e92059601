Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' 金額は \1,234 の形で表示し、CInt で読み戻すので、通貨記号を "\" にする(日本語版 Windows と同じ)。
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' The thread's current culture can be read-only, so the currency symbol is changed on
            ' a clone of it.
            Dim objCulture As Globalization.CultureInfo = CType(Threading.Thread.CurrentThread.CurrentCulture.Clone(), Globalization.CultureInfo)

            objCulture.NumberFormat.CurrencySymbol = "\"
            ' Only this thread's culture is replaced, so other threads keep the user's own symbol.
            Threading.Thread.CurrentThread.CurrentCulture = objCulture
        End Sub

    End Class

End Namespace
