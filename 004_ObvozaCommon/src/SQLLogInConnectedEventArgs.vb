''' <summary>
''' Event arguments that carry the DataProvider given to the constructor; the Connection property
''' returns that same reference.
''' </summary>
Public Class SQLLogInConnectedEventArgs
    Inherits System.EventArgs
    Private _cn As Obvoza.Data.DataProvider = Nothing
    Public Sub New(ByVal Connection As Obvoza.Data.DataProvider)
        _cn = Connection
    End Sub

    Public ReadOnly Property Connection() As Obvoza.Data.DataProvider
        Get
            Return _cn
        End Get
    End Property
End Class
