' Computes the next integer key for a table column by reading the column's current maximum through
' the Universal4 database helper and adding one. A successful read that returns no table or no
' rows gives 1. A failed read gives the caller's ReturnValueIfError, which defaults to -1, and so
' does any exception, which is logged first.
Option Infer Off
Option Strict On
Option Explicit On
Option Compare Binary

Imports System.Text

Imports Universal4.Database
Imports Universal4.FileIO

Public Class MyDatenbank

    Public Shared Function NewID(Tabelle As String, Spalte As String, Optional ReturnValueIfError As Integer = -1) As Integer
        Try
            Dim dt As DataTable = Nothing
            Dim SQLString As New StringBuilder

            SQLString.Append("SELECT ")
            SQLString.Append("MAX([")
            ' Brackets are stripped and the name trimmed before it is wrapped in brackets again,
            ' so " [Nr] " and "Nr" build the same query.
            SQLString.Append(Spalte.Replace("[", "").Replace("]", "").Trim)
            SQLString.Append("]) AS NewID ")
            SQLString.Append("FROM ")
            SQLString.Append("[")
            SQLString.Append(Tabelle.Replace("[", "").Replace("]", "").Trim)
            SQLString.Append("]")
            If DBSRead(dt, SQLString.ToString, Nothing, False, True) = True Then
                If IsNothing(dt) = False Then
                    If dt.Rows.Count > 0 Then
                        ' The single MAX row is passed through NINI with 0 arguments and then
                        ' incremented, so a maximum of 41 gives 42.
                        Return NINI(dt.Rows(0).Item("NewID"), 0, 0) + 1
                    Else
                        Return 1
                    End If
                Else
                    Return 1
                End If
            Else
                Return ReturnValueIfError
            End If
        Catch ex As Exception
            WriteErrorLog(ex)
            Return ReturnValueIfError
        End Try
    End Function

End Class
