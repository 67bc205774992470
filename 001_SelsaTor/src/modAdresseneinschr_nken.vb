' Builds SQL that hides customers whose addresses lie in countries blocked for one employee. A
' customer is blocked when any of Land1 to Land8 in Adressenstamm, or Land in Zusatzadressen,
' matches a laenderkennzeichen listed in AdressenLaendereinschraenkung for that Mitarbeiternummer.
' sqlGesperrteLänder turns this set into an " AND NOT ... IN(...)" fragment that callers append to
' their own WHERE clause. istAdresseGesperrt checks whether a single customer number falls in the
' set. On any exception, both functions log to ERROR.LOG and fall back to no restriction: an empty
' fragment or False.
Imports Universal4

Module modAdresseneinschränken

    ''' <summary>
    ''' Returns a fragment that begins with AND, so the caller's query must already have a WHERE
    ''' clause. Kundenspalte is pasted into the SQL as is, which lets the caller name the column the
    ''' fragment tests.
    ''' </summary>
    Function sqlGesperrteLänder(ByVal userID As Integer, _
                                Optional ByVal Kundenspalte As String = "Kunden_Nr") As String
        Try
            Dim sqlGesperrteLänderString As String = String.Empty
            Dim sqlGesperrteKunden As String = String.Empty
            Dim sqlgesperrteKundenSelect As String = String.Empty
            Dim tblGesperrteKunden As DataTable
            Dim rowGesperrteKunden As DataRow
            sqlGesperrteLänderString = " AND NOT " & _
                Kundenspalte & _
                " IN("

            sqlgesperrteKundenSelect &= "SELECT DISTINCT "
            sqlgesperrteKundenSelect &= "Kunden_Nr "
            sqlgesperrteKundenSelect &= "FROM "
            sqlgesperrteKundenSelect &= "Adressenstamm  "
            sqlgesperrteKundenSelect &= "WHERE "
            ' The same employee filter is repeated for each of the eight country columns, joined
            ' by OR. One matching column is enough to block the customer.
            sqlgesperrteKundenSelect &= _
                "Land1 IN (SELECT laenderkennzeichen FROM AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land2 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land3 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land4 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land5 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land6 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land7 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sqlgesperrteKundenSelect &= "OR "
            sqlgesperrteKundenSelect &= "Land8 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            ' UNION adds the customers whose additional addresses match and drops numbers that
            ' appear in both tables.
            sqlgesperrteKundenSelect &= "UNION "
            sqlgesperrteKundenSelect &= "SELECT DISTINCT  "
            sqlgesperrteKundenSelect &= "Kunden_Nr  "
            sqlgesperrteKundenSelect &= "FROM "
            sqlgesperrteKundenSelect &= "Zusatzadressen  "
            sqlgesperrteKundenSelect &= "WHERE "
            sqlgesperrteKundenSelect &= "Land IN (SELECT laenderkennzeichen FROM AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "

            ' On a non-Universal connection, the blocked customers are read now and inlined as a
            ' literal list. On a Universal connection, the subquery itself is embedded, so it runs
            ' as part of the caller's query.
            If Database.DBSConnectionType <> Database.EnumConnectionType.Universal Then
                tblGesperrteKunden = New DataTable
                ' nur bestimmte adressen einblenden
                Database.DBSRead(tblGesperrteKunden, sqlgesperrteKundenSelect, Nothing, False, True)

                If tblGesperrteKunden IsNot Nothing Then
                    If tblGesperrteKunden.Rows.Count > 0 Then
                        For Each rowGesperrteKunden In tblGesperrteKunden.Rows
                            ' Each number is quoted and followed by a comma. For example, rows 100
                            ' and 205 give "'100','205',".
                            sqlGesperrteKunden &= "'" & rowGesperrteKunden("Kunden_Nr") & "',"
                        Next
                    End If
                    If Len(sqlGesperrteKunden) > 0 Then
                        ' Strips the trailing comma, so the example becomes "'100','205'".
                        sqlGesperrteKunden = Mid(sqlGesperrteKunden, 1, Len(sqlGesperrteKunden) - 1)
                    End If
                End If
                sqlGesperrteLänderString &= sqlGesperrteKunden
                sqlGesperrteLänderString &= ") "

                ' With no blocked customers, the list would leave "IN() ", so the whole fragment
                ' is discarded. The caller then gets an empty string and applies no filter. The
                ' same happens when the read yields no table.
                If Len(Trim(sqlGesperrteKunden)) = 0 Then
                    sqlGesperrteLänderString = ""
                End If
            Else
                sqlGesperrteLänderString &= sqlgesperrteKundenSelect
                sqlGesperrteLänderString &= ") "
            End If

            sqlGesperrteLänder = sqlGesperrteLänderString

        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            ' Returning an empty string on error means the caller's query runs unrestricted.
            sqlGesperrteLänder = ""
        End Try
    End Function

    ''' <summary>
    ''' Wraps the same blocked-customer union as derived table Gesperrt, then filters it to the one
    ''' number. Any returned row means the address is blocked. Unlike sqlGesperrteLänder, this query
    ''' always runs immediately, whatever the connection type.
    ''' </summary>
    Function istAdresseGesperrt(ByVal userID As Integer, _
                                ByVal Kundennummer As String) As Boolean
        Try
            Dim sql As String = String.Empty
            Dim gesperrteAdressen As New DataTable
            Dim ret As Boolean = False

            sql = "SELECT * FROM ("
            sql &= "SELECT DISTINCT "
            sql &= "Kunden_Nr "
            sql &= "FROM "
            sql &= "Adressenstamm  "
            sql &= "WHERE "
            sql &= "Land1 IN (SELECT laenderkennzeichen FROM AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land2 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land3 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
                Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land4 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land5 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land6 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land7 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sql &= "OR "
            sql &= "Land8 in (SELECT laenderkennzeichen from AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sql &= "UNION "
            sql &= "SELECT DISTINCT  "
            sql &= "Kunden_Nr  "
            sql &= "FROM "
            sql &= "Zusatzadressen  "
            sql &= "WHERE "
            sql &= "Land IN (SELECT laenderkennzeichen FROM AdressenLaendereinschraenkung WHERE Mitarbeiternummer = " & _
               Database.NIND(userID, 0, 0) & ") "
            sql &= ") AS Gesperrt "
            ' Single quotes are doubled so the number stays inside the string literal. For
            ' example, A'1 becomes 'A''1'.
            sql &= "WHERE Kunden_Nr = '" & Replace(Kundennummer, "'", "''") & "'"

            Database.DBSRead(gesperrteAdressen, sql, Nothing, False, True)
            If gesperrteAdressen IsNot Nothing Then
                ' Only whether a row exists matters here; the row's content is never read.
                If gesperrteAdressen.Rows.Count > 0 Then
                    ret = True
                End If
            End If

            istAdresseGesperrt = ret


        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            ' On error, the address is reported as not blocked.
            istAdresseGesperrt = False
        End Try
    End Function

End Module
