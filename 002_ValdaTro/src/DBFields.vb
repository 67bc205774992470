' Collects field name, value and type entries in a list and turns them into SQL text: UPDATE,
' INSERT and DELETE statements, a WHERE clause, an INSERT that derives the next ID through MAX,
' and a SELECT that finds a row again by its values. Callers fill FieldArray through Add, call one
' of the Create methods with the database kind (Access or SQL) and the table name, and call Clear
' before building the next statement with the same instance. Every builder walks FieldArray from
' index 0 upward and formats each value by its DatenTyp. Text is quoted with single quotes
' doubled, the N types get an N prefix, numbers go through NINI or NIND with a comma turned into a
' dot, and dates are written as #MM/dd/yyyy HH:mm:ss# for Access or 'yyyyMMdd HH:mm:ss' for SQL.
' Only the INSERT branch with an ID field and the private ID helper call into ExecuteSelect; the
' other code only builds and returns strings.
Imports Universal4
Imports Universal4.Database
Imports Universal4.FileIO

''' <summary>
''' DBFields
''' </summary>
''' <remarks>
''' Datenliste zum Erstellen von Queries (SELECT, UPDATE, INSERT etc.)
''' </remarks>
''' <history>
''' 08.07.2010  Added into Universal 4 (/ValdaTro/)
''' </history>
Public Class DBFields
	''' <summary>
	''' Ordered entries that every builder reads by index, so the order of the Add calls becomes the
	''' column order of INSERT lists and the order of SET items and AND terms; the field is public,
	''' so callers can also edit entries directly.
	''' </summary>
	Public FieldArray As List(Of DBFieldArray)

	Public Sub New()
		' The list is created here so that Add, Clear and the builders can use FieldArray without
		' checking for Nothing.
		FieldArray = New List(Of DBFieldArray)
	End Sub

	''' <summary>
	''' Feld hinzufügen
	''' </summary>
	Public Sub Add(ByVal FieldName As String, ByVal FieldValue As Object, ByVal FieldType As DBFieldArray.DatenTyp)
		' Any exception while adding is discarded without logging, and the list then stays as it
		' was.
		Try
			' Each call appends a new entry, so adding the same FieldName twice keeps both, and
			' both appear in the generated SQL.
			Dim NeueZeile As New DBFieldArray
			NeueZeile.FieldName = FieldName
			NeueZeile.FieldValue = FieldValue
			NeueZeile.FieldType = FieldType
			FieldArray.Add(NeueZeile)
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Neues Feld-Array erstellen und vorhandene Einträge löschen
	''' </summary>
	Public Sub Clear()
		Try
			' Empties the existing list object instead of replacing it, so outside references to
			' FieldArray see the same empty list; without this call between statements, the old
			' fields would also appear in the next query.
			FieldArray.Clear()
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' The values 1, 2 and 9 are only compared in CreateQuery; any other value falls through to
	''' Case Else and produces an empty string.
	''' </summary>
	Public Enum QueryType
		UPDATE = 1
		INSERT = 2
		DELETE = 9
	End Enum

	''' <summary>
	''' Query zusammenstellen
	''' </summary>
	''' <param name="QType">Query-Typ (eines aus der QueryType-Liste)</param>
	''' <param name="DatabaseType">Datenbank-Typ (eines aus der Database.EnumConnectionType-Liste)</param>
	''' <param name="TableName">Name der Tabelle</param>
	''' <param name="WhereConditionForUpdate">WHERE-Bedingung bei UPDATE</param>
	''' <param name="IDFieldCondition">Bei INSERT: Feldname, der automatisch eine neue NummerID erhalten soll</param>
	''' <returns>fertig zusammengestellter Query-String</returns>
	Public Function CreateQuery(ByVal QType As QueryType, ByVal DatabaseType As Database.EnumConnectionType,
								ByVal TableName As String,
								Optional ByVal WhereConditionForUpdate As String = "",
								Optional ByVal IDFieldCondition As String = "") As String
		Try
			Dim Result As String = ""
			Dim FieldsMissing As Boolean = False

			' Callers must treat "" as "nothing to run", because the same value also means an
			' exception or an aborted DELETE.
			If Me.FieldArray.Count = 0 Then
				'Nothing to do, return empty string
				Return Result
			End If

			'Alle darstellbaren Zeichen kommen in einen Text-Memo-Datentyp: 1uh, 5, a, A, ...

			Select Case QType
				Case QueryType.UPDATE

					'QUERY (UPDATE):
					'UPDATE B_HUSOPTIK SET characteristic='200*350mm', seitendifferenz='2', Todatum='01.06.2011' WHERE ID=29

					Result = "UPDATE " & TableName & " SET "

					' Each entry writes name=value and then ", " unless it is the last entry or
					' its date value was skipped.
					For i As Integer = 0 To Me.FieldArray.Count - 1
						' Reset for each entry, so a skipped date suppresses only its own
						' separator.
						FieldsMissing = False

						Select Case FieldArray(i).FieldType
							Case DBFieldArray.DatenTyp.Text
								' Doubling single quotes keeps the literal closed: the value it's
								' becomes 'it''s'.
								Result &= NINS(FieldArray(i).FieldName) & "='" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.TextMemo
								Result &= NINS(FieldArray(i).FieldName) & "='" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.NText
								' The N prefix marks a Unicode string literal; NText and NTextMemo
								' differ from Text and TextMemo here only by this prefix.
								Result &= NINS(FieldArray(i).FieldName) & "=N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.NTextMemo
								Result &= NINS(FieldArray(i).FieldName) & "=N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.ZahlINT
								Result &= NINS(FieldArray(i).FieldName) & "=" & NINI(FieldArray(i).FieldValue)
							Case DBFieldArray.DatenTyp.ZahlDBL
								' The comma is replaced so that a culture with a decimal comma
								' still yields SQL decimal syntax: 3,5 becomes 3.5.
								Result &= NINS(FieldArray(i).FieldName) & "=" & NIND(FieldArray(i).FieldValue).ToString.Replace(",", ".")
							Case DBFieldArray.DatenTyp.Datum
								If IsDate(FieldArray(i).FieldValue) Then
									'Datumsangabe mit Rautenzeichen "#" umgeben!!!
									'08.12.2011
									'->  #08/12/2011#
									If CDate(FieldArray(i).FieldValue).Year < 1800 Then
										'Pro SQL/ADO Fehler: "String was not recognized as a valid DateTime."
										FieldsMissing = True
									Else
										' Example for 8 December 2011 14:05:09: Access receives
										' month first between # signs, #12/08/2011 14:05:09#, and
										' SQL receives '20111208 14:05:09', a date form without
										' separators; every part is zero padded so single digits
										' still take two places.
										If DatabaseType = Database.EnumConnectionType.Access Then
											Result &= NINS(FieldArray(i).FieldName) & "=#" & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Year.ToString.PadLeft(4, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "#"
										ElseIf DatabaseType = Database.EnumConnectionType.SQL Then
											'ERROR: Error converting string to date/time
											Result &= NINS(FieldArray(i).FieldName) & "='" & CDate(FieldArray(i).FieldValue).Year.ToString.PadLeft(4, "0"c) & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "'"
										End If
									End If
								Else
									' Values that IsDate rejects, including Nothing, are left out
									' of the SET list instead of being written as NULL, so the
									' column keeps its stored value.
									FieldsMissing = True
								End If
							Case Else
						End Select

						' Skipped entries add neither text nor a separator, so at most one
						' trailing ", " can remain, left by the last entry that was written
						' (fields A, B and a skipped date C give "A=1, B=2, ").
						If FieldsMissing = False Then
							If Not (i = Me.FieldArray.Count - 1) Then Result &= ", "
						End If
					Next

					' Removes that single trailing separator.
					If Result.EndsWith(", ") Then Result = Result.Substring(0, Result.Length - 2)

					' Without a condition the UPDATE applies to every row of the table.
					If WhereConditionForUpdate.Length > 0 Then
						'WHERE-Bedingung für Update hinzufügen
						If Not Trim(WhereConditionForUpdate).ToUpper.StartsWith("WHERE") Then
							' The trim and upper-case are only used for the test, and the
							' condition is appended unchanged: "ID=29" gives " WHERE ID=29", while
							' "where ID=29" is appended after a single space.
							Result &= " WHERE "
						Else
							Result &= " "
						End If
						Result &= WhereConditionForUpdate
					End If

				Case QueryType.INSERT

					'QUERY (INSERT):
					'INSERT INTO B_HUSOPTIK (characteristic, seitendifferenz, Todatum) VALUES ('200*350mm', '2', '01.06.2011')

					Result = "INSERT INTO " & TableName
					Result &= " ("
					' Column names are written without any quoting, in list order.
					For i As Integer = 0 To Me.FieldArray.Count - 1
						Result &= NINS(FieldArray(i).FieldName)
						If Not (i = Me.FieldArray.Count - 1) Then Result &= ", "
					Next
					'Evtl. ID-Felder einbauen
					If IDFieldCondition.Length > 0 Then
						If Me.FieldArray.Count > 0 Then
							Result &= ", "
						End If
						' The ID column goes last so that it lines up with the value that is
						' appended last after the VALUES loop; both blocks test the same length,
						' so the column count and the value count match.
						Result &= IDFieldCondition
					End If
					Result &= ") VALUES ("
					For i As Integer = 0 To Me.FieldArray.Count - 1
						Select Case FieldArray(i).FieldType
							Case DBFieldArray.DatenTyp.Text
								Result &= "'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.TextMemo
								Result &= "'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.NText
								Result &= "N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.NTextMemo
								Result &= "N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
							Case DBFieldArray.DatenTyp.ZahlINT
								Result &= NINI(FieldArray(i).FieldValue)
							Case DBFieldArray.DatenTyp.ZahlDBL
								Result &= NIND(FieldArray(i).FieldValue).ToString.Replace(",", ".")
							Case DBFieldArray.DatenTyp.Datum
								' A missing, non-date or pre-1800 value is written as NULL, so the
								' VALUES list keeps one item per column; unlike UPDATE, the column
								' is not dropped.
								If Not IsDate(FieldArray(i).FieldValue) OrElse CDate(FieldArray(i).FieldValue).Year < 1800 Then
									'Ohne gültiges Datum bleibt das Feld leer
									Result &= "NULL"
								ElseIf DatabaseType = Database.EnumConnectionType.Access Then
									' Years are not padded here because every year that passes the
									' 1800 check already has four digits; the SQL form on the next
									' branch works the same way.
									Result &= "#" & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & "/" & CStr(CDate(FieldArray(i).FieldValue).Year) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "#"
								ElseIf DatabaseType = Database.EnumConnectionType.SQL Then
									Result &= "'" & CStr(CDate(FieldArray(i).FieldValue).Year) & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "'"
								End If
							Case Else
						End Select
						' Every entry adds a separator except the last, because no value is
						' skipped in this branch.
						If Not (i = Me.FieldArray.Count - 1) Then Result &= ", "
					Next
					If IDFieldCondition.Length > 0 Then
						'Die nächste NummerID ermitteln und hinzufügen:
						If Me.FieldArray.Count > 0 Then
							Result &= ", "
						End If
						' The result of GetNewID for this table and ID column is concatenated as
						' text into the last VALUES slot, so the number is fixed while the string
						' is built, not when the INSERT runs.
						Result &= ExecuteSelect.GetNewID(TableName, IDFieldCondition)
					End If
					Result &= ")"

				Case QueryType.DELETE

					'QUERY (DELETE):
					'DELETE FROM B_HUSOPTIK WHERE characteristic="200*350mm" AND seitendifferenz="2" AND Todatum="01.06.2011"

					Dim FirstWhereCondition As Boolean = True

					' The WHERE keyword is written before any term; FirstWhereCondition then
					' decides whether " AND " precedes each term.
					Result = "DELETE FROM " & TableName & " WHERE "
					For i As Integer = 0 To Me.FieldArray.Count - 1
						FieldsMissing = False
						Select Case FieldArray(i).FieldType
							Case DBFieldArray.DatenTyp.Text
								' IIf evaluates both branches and returns an Object, which & turns
								' into text: "" for the first term and " AND " for each later one.
								Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "='" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
								FirstWhereCondition = False
							Case DBFieldArray.DatenTyp.TextMemo
								Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "='" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
								FirstWhereCondition = False
							Case DBFieldArray.DatenTyp.NText
								Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
								FirstWhereCondition = False
							Case DBFieldArray.DatenTyp.NTextMemo
								Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
								FirstWhereCondition = False
							Case DBFieldArray.DatenTyp.ZahlINT
								Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=" & NINI(FieldArray(i).FieldValue)
								FirstWhereCondition = False
							Case DBFieldArray.DatenTyp.ZahlDBL
								Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=" & NIND(FieldArray(i).FieldValue).ToString.Replace(",", ".")
								FirstWhereCondition = False
							Case DBFieldArray.DatenTyp.Datum
								If IsDate(FieldArray(i).FieldValue) Then
									'Datumsangabe mit Rautenzeichen "#" umgeben!!!
									'08.12.2011
									'->  #08/12/2011#
									If CDate(FieldArray(i).FieldValue).Year < 1800 Then
										'Pro SQL/ADO Fehler: "String was not recognized as a valid DateTime."
										FieldsMissing = True
										' A single unusable date aborts the whole DELETE with ""
										' instead of dropping the term, because dropping it would
										' widen the condition and remove more rows.
										Return ""
									Else
										If DatabaseType = Database.EnumConnectionType.Access Then
											Result &= IIf(Not FirstWhereCondition, " AND ", "")
											Result &= NINS(FieldArray(i).FieldName) & "=#" & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Year.ToString.PadLeft(4, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "#"
											FirstWhereCondition = False
										ElseIf DatabaseType = Database.EnumConnectionType.SQL Then
											Result &= IIf(Not FirstWhereCondition, " AND ", "")
											Result &= NINS(FieldArray(i).FieldName) & "='" & CDate(FieldArray(i).FieldValue).Year.ToString.PadLeft(4, "0"c) & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "'"
											FirstWhereCondition = False
										End If
									End If
								Else
									FieldsMissing = True
									' A value that IsDate rejects also aborts the DELETE, for the
									' same reason.
									Return ""
								End If
							' Entry types not listed above add nothing to the condition.
							Case Else
						End Select
					Next

				Case Else
					'Empty/undefined string

			End Select

			' Every QType branch reaches this point; for a value outside the enum, Result is still
			' "".
			Return Result
		Catch ex As Exception
			' Any exception raised while building is passed to WriteErrorLog, and "" is returned,
			' the same value as the empty and abort cases.
			WriteErrorLog(ex)
		End Try
		Return ""
	End Function

	''' <summary>
	''' Neue NummerID (max. Zahl +1) ermitteln
	''' </summary>
	''' <param name="IDField">Feldname der ID-Zahl</param>
	''' <param name="TableName">Tabelle</param>
	''' <param name="WhereCondition">Where-Bedingung</param>
	''' <returns>">=0: neue NummerID, -1: Fehler</returns>
	Private Function NeueIDErmitteln(ByVal IDField As String, ByVal TableName As String, Optional ByVal WhereCondition As String = "") As Integer
		Try
			' IDField, TableName and WhereCondition are inserted verbatim, so they must already be
			' valid SQL fragments.
			Dim Select1 As String = "SELECT MAX(" & IDField & ") AS MaxID FROM " & TableName
			Dim SelectTBL As New DataTable
			Dim MaxID As Integer = -1
			If WhereCondition.Length > 0 Then
				' Only an upper-case WHERE prefix is recognised here; any other text gets " WHERE
				' " placed in front of it.
				If Trim(WhereCondition).StartsWith("WHERE") Then
					Select1 &= " " & WhereCondition
				Else
					Select1 &= " WHERE " & WhereCondition
				End If
			End If
			ExecuteSelect.ExecuteSelect(SelectTBL, Select1, True)
			If SelectTBL.Rows.Count > 0 Then
				' Only the first row is read; with a maximum of 41 the method returns 42.
				MaxID = NINI(SelectTBL.Rows(0).Item("MaxID"))
				Return MaxID + 1
			End If
			' -1 means that no row came back; the Catch below also returns -1 and does not log the
			' exception, unlike the public builders.
			Return -1
		Catch ex As Exception
			Return -1
		End Try
	End Function

	''' <summary>
	''' WHERE-Bedingung vorbereiten und FieldArray nach Rautenzeichen checken
	''' </summary>
	''' <returns>fertigen Bedingung-String</returns>
	Public Function CreateWhereCondition(ByVal DatabaseType As Database.EnumConnectionType)
		Try
			Dim Result As String = ""
			Dim FieldsMissing As Boolean = False
			Dim FirstWhereCondition As Boolean = True

			' The result always starts with " WHERE " including its leading space, so it can be
			' appended directly to a statement; with no usable entries the result is just " WHERE
			' ".
			Result = " WHERE "
			For i As Integer = 0 To Me.FieldArray.Count - 1
				FieldsMissing = False
				Select Case FieldArray(i).FieldType
					Case DBFieldArray.DatenTyp.Text
						Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "='" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
						FirstWhereCondition = False
					Case DBFieldArray.DatenTyp.TextMemo
						Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "='" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
						FirstWhereCondition = False
					Case DBFieldArray.DatenTyp.NText
						Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
						FirstWhereCondition = False
					Case DBFieldArray.DatenTyp.NTextMemo
						Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
						FirstWhereCondition = False
					Case DBFieldArray.DatenTyp.ZahlINT
						Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=" & NINI(FieldArray(i).FieldValue)
						FirstWhereCondition = False
					Case DBFieldArray.DatenTyp.ZahlDBL
						Result &= IIf(Not FirstWhereCondition, " AND ", "") & NINS(FieldArray(i).FieldName) & "=" & NIND(FieldArray(i).FieldValue).ToString.Replace(",", ".")
						FirstWhereCondition = False
					Case DBFieldArray.DatenTyp.Datum
						' Unlike DELETE, an invalid or pre-1800 date only drops its own term, so
						' the resulting condition matches more rows.
						If IsDate(FieldArray(i).FieldValue) Then
							'Datumsangabe mit Rautenzeichen "#" umgeben!!!
							'08.12.2011
							'->  #08/12/2011#
							If CDate(FieldArray(i).FieldValue).Year < 1800 Then
								'Pro SQL/ADO Fehler: "String was not recognized as a valid DateTime."
								FieldsMissing = True
							Else
								If DatabaseType = Database.EnumConnectionType.Access Then
									Result &= IIf(Not FirstWhereCondition, " AND ", "")
									Result &= NINS(FieldArray(i).FieldName) & "=#" & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Year.ToString.PadLeft(4, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "#"
									FirstWhereCondition = False
								ElseIf DatabaseType = Database.EnumConnectionType.SQL Then
									Result &= IIf(Not FirstWhereCondition, " AND ", "")
									Result &= NINS(FieldArray(i).FieldName) & "='" & CDate(FieldArray(i).FieldValue).Year.ToString.PadLeft(4, "0"c) & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "'"
									FirstWhereCondition = False
								End If
							End If
						Else
							FieldsMissing = True
						End If
					Case Else
				End Select
			Next

			' The function has no declared return type, so the String is returned as an Object.
			Return Result
		Catch ex As Exception
			WriteErrorLog(ex)
		End Try
		Return ""
	End Function

	''' <summary>
	''' INSERT-Query mit MAX()-Funktion erstellen.
	''' MAX-ID-Feld + 1 wird ermittelt und direkt beim Anfügen des SQL-Queries verwendet
	''' </summary>
	''' <param name="DatabaseType">Datenbankverbindungstyp</param>
	''' <param name="TableName">Tabellenname</param>
	''' <param name="IDField">ID-Feld (z.B. NummerID)</param>
	''' <returns>Query-String</returns>
	Public Function CreateQueryMaxID(ByVal DatabaseType As Database.EnumConnectionType,
									 ByVal TableName As String,
									 ByVal IDField As String) As String
		Try
			Dim Result As String = ""
			Dim FieldsMissing As Boolean = False

			' Both an ID field and at least one entry are required; otherwise the result is "".
			If IDField.Length = 0 Then
				'No ID field assigned
				Return ""
			End If
			If Me.FieldArray.Count = 0 Then
				'Nothing to do, return empty string
				Return Result
			End If

			'QUERY (INSERT):
			'INSERT INTO B_HUSOPTIK (NummerID, characteristic, seitendifferenz, Todatum) SELECT MAX(IF(NummerID Is NULL, 0, NummerID)) + 1, '200*350mm', '2', '01.06.2011' FROM B_HUSOPTIK
			'INSERT ... SELECT & MAX(): http://stackoverflow.com/questions/887694/can-i-use-an-insert-into-tablename-select-max-query-to-insert-into-the-same-t/887726#887726
			'INSERT INTO B_HUSOPTIK (characteristic, seitendifferenz, Todatum) VALUES ('200*350mm', '2', '01.06.2011')

			Result = "INSERT INTO " & TableName
			Result &= " ("
			If IDField.Length > 0 Then
				' The ID column is listed first so that it matches the first SELECT item built
				' below.
				Result &= IDField
				If Me.FieldArray.Count > 0 Then
					Result &= ", "
				End If
			End If
			For i As Integer = 0 To Me.FieldArray.Count - 1
				Result &= NINS(FieldArray(i).FieldName)
				If i <> Me.FieldArray.Count - 1 Then Result &= ", "
			Next
			Result &= ") "
			' ISNULL(MAX(id), 0) + 1 gives 1 for an empty table and max+1 otherwise (41 gives 42);
			' because MAX is an aggregate without GROUP BY, the SELECT over the table returns
			' exactly one row, so exactly one row is inserted.
			Result = Result & "SELECT ISNULL(MAX(" & IDField & "), 0) + 1, "
			For i As Integer = 0 To Me.FieldArray.Count - 1
				Select Case FieldArray(i).FieldType
					Case DBFieldArray.DatenTyp.NText
						Result &= "N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.NTextMemo
						Result &= "N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.Text
						Result &= "'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.TextMemo
						Result &= "'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.ZahlINT
						Result &= NINI(FieldArray(i).FieldValue)
					Case DBFieldArray.DatenTyp.ZahlDBL
						Result &= NIND(FieldArray(i).FieldValue).ToString.Replace(",", ".")
					' Dates are not checked with IsDate or against the 1800 limit here; a value
					' that CDate cannot convert raises an exception, which ends in WriteErrorLog
					' and a result of "".
					Case DBFieldArray.DatenTyp.Datum
						If DatabaseType = Database.EnumConnectionType.Access Then
							Result &= "#" & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & "/" & CStr(CDate(FieldArray(i).FieldValue).Year) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "#"
						ElseIf DatabaseType = Database.EnumConnectionType.SQL Then
							Result &= "'" & CStr(CDate(FieldArray(i).FieldValue).Year) & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "'"
						End If
					Case Else
				End Select
				If Not (i = Me.FieldArray.Count - 1) Then Result &= ", "
			Next
			' The constants are selected FROM the target table itself, which gives MAX its source
			' rows.
			Result = Result & " FROM " & TableName

			Return Result
		Catch ex As Exception
			WriteErrorLog(ex)
		End Try
		Return ""
	End Function

	''' <summary>
	''' SELECT-Query erstellen, um die NummerID vom letzten Insert zu eruieren.
	''' ID-Field wird ermittelt und direkt vom SQL-Query zurückgegeben
	''' </summary>
	''' <param name="DatabaseType">Datenbankverbindungstyp</param>
	''' <param name="TableName">Tabellenname</param>
	''' <param name="IDField">ID-Feld (z.B. NummerID)</param>
	''' <returns>Query-String</returns>
	Public Function CreateFindIDSelect(ByVal DatabaseType As Database.EnumConnectionType,
									   ByVal TableName As String,
									   ByVal IDField As String) As String
		Try
			Dim Result As String = ""
			Dim FieldsMissing As Boolean = False

			' Both an ID field and at least one entry are required; otherwise the result is "".
			If IDField.Length = 0 Then
				'No ID field assigned
				Return ""
			End If
			If Me.FieldArray.Count = 0 Then
				'Nothing to do, return empty string
				Return Result
			End If

			'NummerID des letzten in eine Tabelle eingefügte Datensatz herausfinden:
			'INSERT INTO KundeExterneKommunikation (Beschreibung, KreationDatum) VALUES ('Das ist der letzte Termin.', '07.06.2011'); SELECT TOP 1 NummerID FROM KundeExterneKommunikation WHERE Beschreibung='Das ist der letzte Termin.' AND KreationDatum='07.06.2011' ORDER BY NummerID DESC
			'INSERT INTO KundeExterneKommunikation (Beschreibung, KreationDatum) VALUES ('Das ist der letzte Termin.', '07.06.2011'); SELECT NummerID FROM KundeExterneKommunikation WHERE Beschreibung='Das ist der letzte Termin.' AND KreationDatum='07.06.2011'
			'Evtl.: ADO: SELECT TOP has invalid query parameter value: http://forums.asp.net/t/1181832.aspx/1?Microsoft+OleDb+OleDbException+ADO+SELECT+TOP+has+invalid+query+parameter+value
			'= Übergabe des Kriterium-Feldwertes basiert noch auf ADO-Datentyp:
			'Kundennummer für Kundenkontakt zuweisen:
			'UPDATE KundeExterneKommunikation SET KundeNummerID=NummerID WHERE NummerID=3
			'Kunden-NummerID und Timestamp eruieren, damit Kundennummer auch zugewissen werden kann:
			'SELECT TOP 1 KundeNummerID, KreationDatumTimestamp FROM KundeExterneKommunikation WHERE Beschreibung="test123!§$%" ORDER BY NummerID DESC

			Result = "SELECT " & IDField & " FROM " & TableName
			' Every entry becomes an AND term, so the lookup returns the IDs of all rows whose
			' values match the entries; several identical rows all come back, because no ORDER BY
			' or TOP is added.
			Result &= " WHERE "
			For i As Integer = 0 To Me.FieldArray.Count - 1
				'Condition
				Result &= NINS(FieldArray(i).FieldName)
				' Memo types are compared with LIKE instead of =; the value is not escaped for
				' LIKE, so % and _ inside it act as wildcards.
				If FieldArray(i).FieldType = DBFieldArray.DatenTyp.TextMemo OrElse FieldArray(i).FieldType = DBFieldArray.DatenTyp.NTextMemo Then
					Result &= " LIKE "
				Else
					Result &= " = "
				End If
				'Value
				Select Case FieldArray(i).FieldType
					Case DBFieldArray.DatenTyp.NText
						Result &= "N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.NTextMemo
						Result &= "N'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.Text
						Result &= "'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.TextMemo
						Result &= "'" & NINS(FieldArray(i).FieldValue).Replace("'", "''") & "'"
					Case DBFieldArray.DatenTyp.ZahlINT
						Result &= NINI(FieldArray(i).FieldValue)
					Case DBFieldArray.DatenTyp.ZahlDBL
						Result &= NIND(FieldArray(i).FieldValue).ToString.Replace(",", ".")
					Case DBFieldArray.DatenTyp.Datum
						' Dates are formatted as in CreateQueryMaxID, again without IsDate or year
						' checks.
						If DatabaseType = Database.EnumConnectionType.Access Then
							Result &= "#" & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & "/" & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & "/" & CStr(CDate(FieldArray(i).FieldValue).Year) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "#"
						ElseIf DatabaseType = Database.EnumConnectionType.SQL Then
							Result &= "'" & CStr(CDate(FieldArray(i).FieldValue).Year) & CDate(FieldArray(i).FieldValue).Month.ToString.PadLeft(2, "0"c) & CDate(FieldArray(i).FieldValue).Day.ToString.PadLeft(2, "0"c) & " " & CDate(FieldArray(i).FieldValue).Hour.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Minute.ToString.PadLeft(2, "0"c) & ":" & CDate(FieldArray(i).FieldValue).Second.ToString.PadLeft(2, "0"c) & "'"
						End If
					Case Else
				End Select
				' Terms are joined with " AND "; no separator follows the last one.
				If Not (i = Me.FieldArray.Count - 1) Then Result &= " AND "
			Next

			Return Result
		Catch ex As Exception
			WriteErrorLog(ex)
		End Try
		Return ""
	End Function

End Class
