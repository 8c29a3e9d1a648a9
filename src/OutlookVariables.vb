''' <summary>
''' Holds one parameterless routine whose body contains no statements.
''' </summary>
Module OutlookVariables
    Sub initialvariablesoutlook()

    End Sub
End Module
