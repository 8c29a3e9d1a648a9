''' <summary>
''' The program's own default form instances, as the program reaches them on the forms' thread.
''' </summary>
Public Module Program
    Friend ReadOnly Property Forms As Global.TELRIRIA.My.MyProject.MyForms
        Get
            Return Global.TELRIRIA.My.MyProject.Forms
        End Get
    End Property
End Module
