' Declares an empty `_Application` class in the `Interop.Outlook` namespace.
Namespace Interop.Outlook
Class _Application

End Class
End Namespace
