Imports Universal4.FileIO

Public Class MyText

#Region "Use"

   ''' <summary>
   ''' Hängt alle Teile (Texte, Zahlen, ...) mit einem StringBuilder aneinander.
   ''' </summary>
   Public Shared Function FastStringBuilder(ByVal ParamArray Teile() As Object) As String
      Try
         Dim sb As New Text.StringBuilder
         For Each Teil As Object In Teile
            sb.Append(Teil)
         Next
         Return sb.ToString
      Catch ex As Exception
         WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
         Return ""
      End Try
   End Function

#End Region

End Class
