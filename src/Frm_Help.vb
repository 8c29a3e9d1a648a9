''' <summary>
''' Declares an empty class body with no fields, methods or event handlers.
''' </summary>
Public Class Frm_Help

End Class
