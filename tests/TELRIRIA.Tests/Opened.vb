''' <summary>
''' What the program handed to the desktop's opener (tests/desktop/xdg-open), one line each.
''' </summary>
Public NotInheritable Class Opened
    Private ReadOnly File As String

    Private Sub New(file As String)
        Me.File = file
    End Sub

    Public Shared Function Watch() As Opened
        Dim path = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("TELRIRIA_OPENED", path)
        Return New Opened(path)
    End Function

    ''' <summary>
    ''' The one thing opened, waiting for the opener that runs beside the program.
    ''' </summary>
    Public Function Only() As String
        For i = 1 To 50
            Dim lines = IO.File.ReadAllLines(File)
            If lines.Length > 0 Then Return lines.Single()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function
End Class
