' Types for the inspector to list and create: the tests load this assembly into frmMain.

Public Class SampleObject
    Public Property Count As Integer = 7
    Public Property Name As String = "made"
End Class

Public Class ThrowingObject
    Public Sub New()
        Throw New InvalidOperationException("constructor refused")
    End Sub
End Class

Public Class NoDefaultConstructor
    Public Sub New(ByVal value As Integer)
    End Sub
End Class

Namespace Hidden.My
    Public Class HiddenObject
    End Class
End Namespace
