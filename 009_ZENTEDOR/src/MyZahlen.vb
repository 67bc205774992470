' Shared helpers convert between Boolean and Byte, with True as 1 and False as 0, and truncate a
' Double to an Integer by cutting its text at the decimal separator. Each one catches exceptions,
' logs them to ERROR.LOG through WriteErrorLog and returns the caller's ReturnValueIfError
' instead.
Imports Universal4.FileIO

Public Class MyZahlen

#Region "Use"

   Public Shared Function BooleanToByte(Value As Boolean, Optional ReturnValueIfError As Byte = 0) As Byte
      Try
         If Value Then
            Return 1
         Else
            Return 0
         End If

      Catch ex As Exception
         WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
         Return ReturnValueIfError
      End Try
   End Function

   Public Shared Function ByteToBoolean(Value As Byte, Optional ReturnValueIfError As Boolean = False) As Boolean
      Try
         ' Only exactly 1 reads as True; any other byte, 2 or 255 included, gives False.
         If Value = 1 Then
            Return True
         Else
            Return False
         End If
      Catch ex As Exception
         WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
         Return ReturnValueIfError
      End Try
   End Function

   Public Shared Function MyInt(Value As Double, Optional ReturnValueIfError As Integer = -1) As Integer
      Try
         ' Cutting at the culture's decimal separator takes the integer part: 3,7 gives
         ' 3 and -2,9 gives -2.
         Dim Result As String = Value.ToString.Split({System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator}, StringSplitOptions.None)(0)
         Try
            ' If the integer part cannot be parsed, for example when it is outside Integer range,
            ' CInt throws and this inner Catch returns ReturnValueIfError without logging.
            Dim my As Integer = CInt(Result)
            Return my
         Catch ex As Exception
            Return ReturnValueIfError
         End Try
      Catch ex As Exception
         WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
         Return ReturnValueIfError
      End Try
   End Function

#End Region

End Class
