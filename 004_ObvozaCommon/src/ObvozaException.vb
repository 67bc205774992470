''' <summary>
''' Fehler der Obvoza-Bibliothek: trägt die ursprüngliche Ausnahme als InnerException weiter.
''' </summary>
Public Class ObvozaException
    Inherits System.Exception

    Public Sub New(ByVal inner As System.Exception)
        MyBase.New(inner.Message, inner)
    End Sub
End Class
