Module DefaultProgram
    ''' <summary>
    ''' Opens a web page or a mailto: link with the desktop's default program. Mono's shell execute
    ''' gives up before it reaches xdg-open, so the opener is started by name.
    ''' </summary>
    Public Sub OpenWithDefault(ByVal target As String)
        Process.Start("xdg-open", """" & target & """")
    End Sub
End Module
