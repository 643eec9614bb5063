''' <summary>
''' Launches the start script four directories up, tries fetching the trial page once a second up to
''' 120 times, keeps its HTML for tests, and kills the whole server process tree on disposal.
''' </summary>
Public Class Site
    Implements IDisposable

    Public ReadOnly Client As New Net.Http.HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
    Public Html As String
    Private ReadOnly Server As Process = Process.Start(IO.Path.GetFullPath("../../../../start"))

    Public Sub New()
        For i = 1 To 120
            Try
                Html = Client.GetStringAsync("trialinformation.aspx").Result
                Return
            Catch
            End Try
            Threading.Thread.Sleep(1000)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill(True)
    End Sub
End Class
