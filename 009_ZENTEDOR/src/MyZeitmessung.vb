' Measures wall-clock time between pairs of property sets and reports the laps as text. SetStart
' stamps the shared LapTime with Now and clears its end fields. SetEnde stamps the end, computes
' Dauer and appends LapTime to LapTimes. GetErgebnis formats each recorded lap with a non-zero
' duration. All state is Shared, so every caller in the process uses the same current lap and
' list.
Imports Universal4.FileIO

Public Class MyZeitmessung
#Region "Attribute"

   Private Structure structLapTime
      Dim Zeit As Date
      Dim Beschreibung As String
   End Structure

   Private Structure structLapTimes
      Dim Start As structLapTime
      Dim Ende As structLapTime
      Dim Dauer As TimeSpan
   End Structure

   ''' <summary>
   ''' The lap being measured: SetStart resets it and SetEnde completes it, so only one measurement
   ''' is open at a time.
   ''' </summary>
   Private Shared LapTime As structLapTimes
   Private Shared LapTimes As New List(Of structLapTimes)

#End Region

#Region "Eigenschaften"

   Shared WriteOnly Property SetStart As String
      Set(Value As String)
         LapTime.Start.Zeit = Now
         If Not String.IsNullOrEmpty(Value) Then
            LapTime.Start.Beschreibung = Value
         Else
            LapTime.Start.Beschreibung = Nothing
         End If

         LapTime.Ende.Zeit = Nothing
         LapTime.Ende.Beschreibung = Nothing
         LapTime.Dauer = Nothing
      End Set

   End Property

   Shared WriteOnly Property SetEnde As String
      Set(Value As String)
         LapTime.Ende.Zeit = Now
         LapTime.Ende.Beschreibung = Value
         ' Ende.Zeit was just set to Now, so this really tests whether a start was ever set. A
         ' second SetEnde without a new SetStart measures again from the old start.
         If LapTime.Ende.Zeit = Nothing OrElse LapTime.Start.Zeit = Nothing Then
            'nix messen
            LapTime.Dauer = Nothing
         Else
            LapTime.Dauer = LapTime.Ende.Zeit - LapTime.Start.Zeit
         End If

         ' The structure is a value type, so the list keeps a copy, and later changes to LapTime
         ' do not alter laps already stored.
         LapTimes.Add(LapTime)
      End Set
   End Property

#End Region

#Region "Methods"

   Shared Function GetErgebnis() As String
      Try
         Dim sb As New Text.StringBuilder
         For i As Integer = 0 To LapTimes.Count - 1
            'Da die Kreissäge, für den ersten Messbeginn keine Zeit braucht hebe ich die Nullzeit auf
            If LapTimes.Item(i).Dauer <> Nothing Then
               sb.Append(LapTimes.Item(i).Start.Zeit.ToLongTimeString)

               sb.Append(" --> ")
               sb.Append(LapTimes.Item(i).Ende.Zeit.ToLongTimeString)
               sb.Append(" = ")
               ' Seconds with three decimals in the current culture's format, for example 1.5 s
               ' prints as 1.500.
               sb.Append(LapTimes.Item(i).Dauer.TotalSeconds.ToString("N3"))
               sb.Append(" s")

               ' Descriptions go in brackets: if only one is set it stands alone, if both are set
               ' they show as start --> end, and if neither is set no brackets appear.
               If LapTimes.Item(i).Start.Beschreibung = Nothing Then
                  If LapTimes.Item(i).Ende.Beschreibung <> Nothing Then
                     sb.Append(" [")
                     sb.Append(LapTimes.Item(i).Ende.Beschreibung)
                     sb.Append("]")
                  End If

               Else
                  If LapTimes.Item(i).Ende.Beschreibung = Nothing Then
                     sb.Append(" [")
                     sb.Append(LapTimes.Item(i).Start.Beschreibung)
                     sb.Append("]")
                  Else
                     sb.Append(" [")
                     sb.Append(LapTimes.Item(i).Start.Beschreibung)
                     sb.Append(" --> ")
                     sb.Append(LapTimes.Item(i).Ende.Beschreibung)
                     sb.Append("]")
                  End If

               End If

               If i <> LapTimes.Count - 1 Then
                  sb.Append(vbCrLf)
               End If

            End If
         Next

         Return sb.ToString
      Catch ex As Exception
         WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      End Try

      Return ""
   End Function
#End Region

End Class
