' Starts the UPS application and holds the state the rest of the program shares through
' module-level globals: the connection con, the UPS and Firma objects, the logged-in Benutzer and
' the Programm settings. Main runs a fixed sequence. It opens con or asks for it, records the
' database type and passes connection details to Universal4.Database, and identifies the user from
' a /BID= argument or the login dialog. It then checks the licence, loads the sender address,
' WorldShip path and state/province tables, and finally shows frmMain and enters the message loop.
' Each later step reads what an earlier one set, chiefly con and Benutzer. The other members are
' public helpers: umlaut normalisation, lazily built lookup lists, and routines that configure the
' UPS shipping and tracking components from the configuration file.
Imports Obvoza.Data
Imports System.Data.Common
Imports Obvoza.Common
Imports System.Configuration
Imports ValbeRix

Module modMain
    ''' <summary>
    ''' Set by Main before anything else touches the database; every query here builds its command
    ''' from it, so calling them before Main has set it throws NullReferenceException.
    ''' </summary>
    Public con As DataProvider
    Public requiredBackColor As Color = Color.Gold
    ''' <summary>
    ''' Created on first use of the module; LadeAbsender fills UPS.Absender and Main sets
    ''' UPS.WorldShipXML, so the object is only complete after those steps in Main.
    ''' </summary>
    Public UPS As New cUPS
    Public Firma As New cFirma
    ''' <summary>
    ''' Stays Nothing until LoadUserData finds a Mitarbeiter row; Main's licence check and
    ''' GetEmailNotificationSettings read Benutzer.ID directly, so they throw NullReferenceException
    ''' if no user was loaded.
    ''' </summary>
    Public Benutzer As cBenutzer = Nothing
    ''' <summary>
    ''' The one Programm instance that Main fills: Entwicklungsmodus is reset at start and Datenbank
    ''' is set from the connection type. Other New cProgramm instances, such as the one in
    ''' LadeAbsender, do not see these values.
    ''' </summary>
    Public Programm As New cProgramm
    Public Ladezeit As New cLadezeit
#If DEBUG Then
    Public _testIt As Boolean = False
#Else
    Public _testIt As Boolean = False
#End If

    ''' <summary>
    ''' Scans every command-line argument, including the program path, for one starting with
    ''' "/NAME=" after trimming spaces, ignoring case. The value is returned in upper case, and a
    ''' later match overrides an earlier one. Example: arguments "/bid=42" and "/BID=7" with
    ''' Parameter "bid" return "7"; without a match the result is an empty string.
    ''' </summary>
    Public Function GebeKommandozeilenParameter(ByVal Parameter As String) As String
        Try
            Dim i As Integer = 0
            Dim Parameterstring As String = ""

            For Each Arg As String In Environment.GetCommandLineArgs
                ' Replace removes every "/NAME=" in the argument, not just the leading one, so
                ' "/BID=1/BID=2" yields "12".
                If Arg.ToUpper.Trim(" "c).StartsWith("/" & Parameter.ToUpper & "=") Then _
                    Parameterstring = Arg.ToUpper.Trim(" "c).Replace("/" & Parameter.ToUpper & "=", "")
            Next
            i = 0
            Return Parameterstring
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
            ' A failure is logged and reported as an empty string, which Main treats like an
            ' absent parameter and shows the login dialog.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns "§" followed by one character per input character, whose Asc code is shifted by 128:
    ''' codes above 128 drop by 128, all others rise by 128. Example: "Ab" gives "§" plus Chr(193)
    ''' and Chr(226), from 65 + 128 and 98 + 128. Asc and Chr work through the system's ANSI code
    ''' page, so the output depends on that setting.
    ''' </summary>
    Public Function KennwortEncrypt(ByVal Key As String) As String
        Try
            Dim Asci As Integer = 0
            Dim Wert As String = "§"

            For i As Integer = 0 To Key.Length - 1
                Asci = Asc(Key.Substring(i, 1))
                ' On the codes themselves the mapping undoes itself for 1–127 and 129–255: 65
                ' becomes 193, and 193 becomes 65 again.
                If Asci > 128 Then
                    Asci = Asci - 128
                Else
                    Asci = Asci + 128
                End If
                Wert &= Chr(Asci)
            Next
            Return Wert
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
            ' Any exception, for example Key being Nothing, is logged, and the literal text
            ' "ERROR" is returned instead of throwing.
            Return "ERROR"
        End Try
    End Function

    ''' <summary>
    ''' Replaces ß with "SS" and ä, ö, ü in either case with upper-case "AE", "OE", "UE"; all other
    ''' characters, such as é, are kept. Example: "Straße Köln" becomes "StraSSe KOEln". Nothing as
    ''' input gives an empty string, because StringBuilder.Append ignores a null string.
    ''' </summary>
    Public Function MakeTextValid(ByVal InputString As String) As String
        Dim sb As New System.Text.StringBuilder
        sb.Append(InputString)
        ' No replacement text contains a character that another replacement looks for, so the
        ' order of these calls does not change the result.
        sb.Replace("ß", "SS")
        sb.Replace("ä", "AE")
        sb.Replace("Ä", "AE")
        sb.Replace("ö", "OE")
        sb.Replace("Ö", "OE")
        sb.Replace("ü", "UE")
        sb.Replace("Ü", "UE")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Shortens Value in place to at most Length characters; a string of that length or shorter is
    ''' untouched. Example: "ABCDEFG" with Length 5 becomes "ABCDE". A Nothing value or negative
    ''' Length raises an exception inside, which is logged and leaves Value as it was.
    ''' </summary>
    Friend Sub MySubString(ByRef Value As String, ByVal Length As Integer)
        Try
            If Value.Length > Length Then Value = Value.Substring(0, Length)
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Created empty at module start; LadeStaatenUndProvinzen adds columns and rows during Main, so
    ''' both tables stay empty until that point in startup.
    ''' </summary>
    Public Property USState As New DataTable
    Public Property CAProvince As New DataTable

    ''' <summary>
    ''' Fills UPS.Absender from the first row of Firmenadresse; further rows are ignored and an
    ''' empty table leaves Absender unchanged. An error at any column stops the rest, keeps the
    ''' fields already assigned, and is only logged.
    ''' </summary>
    Public Sub LadeAbsender()
        Try
            Using dbCommando = con.GetCommand
                dbCommando.CommandText = "SELECT [Name1], [Name2], [Straße], [Land], [Postleitzahl], [Ort], [EU_Nummer] " & _
                                         "FROM Firmenadresse"
                Using New Obvoza.Data.DataManager(con)
                    Using dbReader = con.ExecReader(dbCommando)
                        If dbReader.Read Then
                            With UPS.Absender
                                ' A new cProgramm is created here only to get the Ini path from
                                ' appSettings.
                                Dim neuProgramm As New cProgramm
                                ' A non-empty Firmenname in section Vorgabe of that INI file
                                ' overrides the database name; it is assigned without
                                ' MakeTextValid, unlike every other field set here.
                                If Universal4.Database.NINS(Universal4.FileIO.INIRead(neuProgramm.INI, "Vorgabe", "Firmenname", ""), "", "").Length > 0 Then
                                    .Name = Universal4.Database.NINS(Universal4.FileIO.INIRead(neuProgramm.INI, "Vorgabe", "Firmenname", ""), "", "")
                                Else
                                    ' Name1 and Name2 are joined with a space and only leading
                                    ' blanks are trimmed. Name1 "" with Name2 "Müller GmbH" gives
                                    ' "MUEller GmbH", while Name1 "ACME" with Name2 "" gives "ACME
                                    ' " with a trailing space.
                                    .Name = MakeTextValid((DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Name1")), String.Empty) & " " & DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Name2")), String.Empty)).TrimStart)
                                End If
                                ' Each column is looked up by name, so a missing or renamed column
                                ' in Firmenadresse makes GetOrdinal throw and ends the load at
                                ' that field.
                                .Straße = MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Straße")), String.Empty))
                                .Land = MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Land")), String.Empty))
                                .Postleitzahl = MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Postleitzahl")), String.Empty))
                                .Ort = MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Ort")), String.Empty))
                                ' The EU_Nummer column is stored as the sender's UstId.
                                .UstId = MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("EU_Nummer")), String.Empty))
                            End With
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the current user's row from UPS_Benutzer where WWSUserID equals Benutzer.ID and builds
    ''' EmailNotificationSettings from it. With no row, the parameterless constructor supplies the
    ''' settings. Unlike the other loaders in this module there is no Try, so database errors and a
    ''' Nothing Benutzer reach the caller.
    ''' </summary>
    Public Function GetEmailNotificationSettings() As EmailNotificationSettings
        Using cmd As DbCommand = con.GetCommand
            With cmd
                .CommandText = "SELECT [EmailNotificationEnabled], [EmailNotificationReason], [EmailAddressSource], [EmailAddress], [EmailSubjectType] " & _
                               "FROM UPS_Benutzer " & _
                               "WHERE [WWSUserID] = @UserId"
                ' The user ID goes in as an Int32 parameter rather than being concatenated into
                ' the SQL text.
                con.AddParameter(cmd, DbType.Int32, "@UserId", Benutzer.ID)
                Using dataManager As New Obvoza.Data.DataManager(con), _
                    dbResult = con.ExecReader(cmd)
                    ' Only the first matching row is used; returning from inside the Using blocks
                    ' still disposes the reader, the DataManager and the command.
                    If dbResult.Read() Then
                        Return New EmailNotificationSettings(dbResult)
                    Else
                        Return New EmailNotificationSettings
                    End If
                End Using
            End With
        End Using
    End Function

    ''' <summary>
    ''' Adds Code plus Staat or Provinz columns, then loads 51 US entries, the states and the
    ''' District of Columbia, and 13 Canadian provinces and territories, each in alphabetical order
    ''' of name. It must run once: a second call throws at the first Columns.Add because the column
    ''' already exists, the error is logged and the loaded rows stay as they were.
    ''' </summary>
    Private Sub LadeStaatenUndProvinzen()
        Try
            USState.Columns.Add("Code", GetType(String))
            USState.Columns.Add("Staat", GetType(String))

            CAProvince.Columns.Add("Code", GetType(String))
            CAProvince.Columns.Add("Provinz", GetType(String))

            Dim row As DataRow

            ' Clear removes rows only; the columns just added remain.
            USState.Clear()
            row = USState.NewRow : row("Staat") = "Alabama" : row("Code") = "AL" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Alaska" : row("Code") = "AK" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Arizona" : row("Code") = "AZ" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Arkansas" : row("Code") = "AR" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "California" : row("Code") = "CA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Colorado" : row("Code") = "CO" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Connecticut" : row("Code") = "CT" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Delaware" : row("Code") = "DE" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "District of Columbia" : row("Code") = "DC" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Florida" : row("Code") = "FL" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Georgia" : row("Code") = "GA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Hawaii" : row("Code") = "HI" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Idaho" : row("Code") = "ID" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Illinois" : row("Code") = "IL" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Indiana" : row("Code") = "IN" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Iowa" : row("Code") = "IA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Kansas" : row("Code") = "KS" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Kentucky" : row("Code") = "KY" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Louisiana" : row("Code") = "LA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Maine" : row("Code") = "ME" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Maryland" : row("Code") = "MD" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Massachusetts" : row("Code") = "MA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Michigan" : row("Code") = "MI" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Minnesota" : row("Code") = "MN" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Mississippi" : row("Code") = "MS" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Missouri" : row("Code") = "MO" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Montana" : row("Code") = "MT" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Nebraska" : row("Code") = "NE" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Nevada" : row("Code") = "NV" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "New Hampshire" : row("Code") = "NH" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "New Jersey" : row("Code") = "NJ" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "New Mexico" : row("Code") = "NM" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "New York" : row("Code") = "NY" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "North Carolina" : row("Code") = "NC" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "North Dakota" : row("Code") = "ND" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Ohio" : row("Code") = "OH" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Oklahoma" : row("Code") = "OK" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Oregon" : row("Code") = "OR" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Pennsylvania" : row("Code") = "PA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Rhode Island" : row("Code") = "RI" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "South Carolina" : row("Code") = "SC" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "South Dakota" : row("Code") = "SD" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Tennessee" : row("Code") = "TN" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Texas" : row("Code") = "TX" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Utah" : row("Code") = "UT" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Vermont" : row("Code") = "VT" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Virginia" : row("Code") = "VA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Washington" : row("Code") = "WA" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "West Virginia" : row("Code") = "WV" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Wisconsin" : row("Code") = "WI" : USState.Rows.Add(row)
            row = USState.NewRow : row("Staat") = "Wyoming" : row("Code") = "WY" : USState.Rows.Add(row)

            ' Same pattern for Canada; rows keep the insertion order shown.
            CAProvince.Clear()
            row = CAProvince.NewRow : row("Provinz") = "Alberta" : row("Code") = "AB" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "British Columbia" : row("Code") = "BC" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Manitoba" : row("Code") = "MB" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "New Brunswick" : row("Code") = "NB" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Newfoundland and Labrador" : row("Code") = "NL" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Northwest Territories" : row("Code") = "NT" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Nova Scotia" : row("Code") = "NS" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Nunavut" : row("Code") = "NU" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Ontario" : row("Code") = "ON" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Prince Edward Island" : row("Code") = "PE" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Quebec" : row("Code") = "QC" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Saskatchewan" : row("Code") = "SK" : CAProvince.Rows.Add(row)
            row = CAProvince.NewRow : row("Provinz") = "Yukon" : row("Code") = "YT" : CAProvince.Rows.Add(row)


        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filled on the first read of Countries; every later read returns the same SortedList, so a
    ''' change made through one caller is seen by all others.
    ''' </summary>
    Dim _countries As SortedList(Of String, Country)
    Public ReadOnly Property Countries() As SortedList(Of String, Country)
        Get
            ' Country names are taken from the CountriesTranslation resources at this first read,
            ' so a later change of UI culture does not alter the cached names.
            If _countries Is Nothing Then
                _countries = GetCountries()
            End If
            Return _countries
        End Get
    End Property

    ''' <summary>
    ''' Keys are the two-letter codes, also passed as each Country's first argument. SortedList
    ''' orders keys with the default string comparer, not by listing order: "AN" is listed above
    ''' "AM" but is enumerated after it. A key listed twice would make the initializer throw
    ''' ArgumentException on the first read of Countries.
    ''' </summary>
    Private Function GetCountries() As SortedList(Of String, Country)
        ' The resource properties _AS, _DO, _IS, _IN, _ME and _TO start with an underscore because
        ' As, Do, Is, In, Me and To are Visual Basic keywords; the keys keep the plain codes.
        Dim countriesList As New SortedList(Of String, Country)(100) From {
            {"AD", New Country("AD", My.Resources.CountriesTranslation.AD, False)}, _
            {"AE", New Country("AE", My.Resources.CountriesTranslation.AE, False)}, _
            {"AG", New Country("AG", My.Resources.CountriesTranslation.AG, False)}, _
            {"AI", New Country("AI", My.Resources.CountriesTranslation.AI, False)}, _
            {"AL", New Country("AL", My.Resources.CountriesTranslation.AL, False)}, _
            {"AN", New Country("AN", My.Resources.CountriesTranslation.AN, False)}, _
            {"AM", New Country("AM", My.Resources.CountriesTranslation.AM, True)}, _
            {"AO", New Country("AO", My.Resources.CountriesTranslation.AO, False)}, _
            {"AP", New Country("AP", My.Resources.CountriesTranslation.AP, True)}, _
            {"AR", New Country("AR", My.Resources.CountriesTranslation.AR, True)}, _
            {"AS", New Country("AS", My.Resources.CountriesTranslation._AS, False)}, _
            {"AT", New Country("AT", My.Resources.CountriesTranslation.AT, True)}, _
            {"AU", New Country("AU", My.Resources.CountriesTranslation.AU, True)}, _
            {"AX", New Country("AX", My.Resources.CountriesTranslation.AX, False)}, _
            {"AW", New Country("AW", My.Resources.CountriesTranslation.AW, False)}, _
            {"AZ", New Country("AZ", My.Resources.CountriesTranslation.AZ, True)}, _
            {"BA", New Country("BA", My.Resources.CountriesTranslation.BA, True)}, _
            {"BB", New Country("BB", My.Resources.CountriesTranslation.BB, False)}, _
            {"BC", New Country("BC", My.Resources.CountriesTranslation.BC, False)}, _
            {"BD", New Country("BD", My.Resources.CountriesTranslation.BD, True)}, _
            {"BE", New Country("BE", My.Resources.CountriesTranslation.BE, True)}, _
            {"BF", New Country("BF", My.Resources.CountriesTranslation.BF, False)}, _
            {"BG", New Country("BG", My.Resources.CountriesTranslation.BG, True)}, _
            {"BH", New Country("BH", My.Resources.CountriesTranslation.BH, False)}, _
            {"BI", New Country("BI", My.Resources.CountriesTranslation.BI, False)}, _
            {"BJ", New Country("BJ", My.Resources.CountriesTranslation.BJ, False)}, _
            {"BL", New Country("BL", My.Resources.CountriesTranslation.BL, False)}, _
            {"BM", New Country("BM", My.Resources.CountriesTranslation.BM, False)}, _
            {"BN", New Country("BN", My.Resources.CountriesTranslation.BN, True)}, _
            {"BO", New Country("BO", My.Resources.CountriesTranslation.BO, False)}, _
            {"BR", New Country("BR", My.Resources.CountriesTranslation.BR, True)}, _
            {"BS", New Country("BS", My.Resources.CountriesTranslation.BS, False)}, _
            {"BW", New Country("BW", My.Resources.CountriesTranslation.BW, False)}, _
            {"BY", New Country("BY", My.Resources.CountriesTranslation.BY, True)}, _
            {"BZ", New Country("BZ", My.Resources.CountriesTranslation.BZ, False)}, _
            {"CA", New Country("CA", My.Resources.CountriesTranslation.CA, True)}, _
            {"CB", New Country("CB", My.Resources.CountriesTranslation.CB, False)}, _
            {"CC", New Country("CC", My.Resources.CountriesTranslation.CC, False)}, _
            {"CE", New Country("CE", My.Resources.CountriesTranslation.CE, False)}, _
            {"CF", New Country("CF", My.Resources.CountriesTranslation.CF, False)}, _
            {"CG", New Country("CG", My.Resources.CountriesTranslation.CG, False)}, _
            {"CH", New Country("CH", My.Resources.CountriesTranslation.CH, True)}, _
            {"CI", New Country("CI", My.Resources.CountriesTranslation.CI, False)}, _
            {"CK", New Country("CK", My.Resources.CountriesTranslation.CK, False)}, _
            {"CL", New Country("CL", My.Resources.CountriesTranslation.CL, False)}, _
            {"CM", New Country("CM", My.Resources.CountriesTranslation.CM, False)}, _
            {"CN", New Country("CN", My.Resources.CountriesTranslation.CN, True)}, _
            {"CO", New Country("CO", My.Resources.CountriesTranslation.CO, False)}, _
            {"CR", New Country("CR", My.Resources.CountriesTranslation.CR, False)}, _
            {"CS", New Country("CS", My.Resources.CountriesTranslation.CS, True)}, _
            {"CU", New Country("CU", My.Resources.CountriesTranslation.CU, False)}, _
            {"CV", New Country("CV", My.Resources.CountriesTranslation.CV, False)}, _
            {"CX", New Country("CX", My.Resources.CountriesTranslation.CX, False)}, _
            {"CY", New Country("CY", My.Resources.CountriesTranslation.CY, True)}, _
            {"CZ", New Country("CZ", My.Resources.CountriesTranslation.CZ, True)}, _
            {"DE", New Country("DE", My.Resources.CountriesTranslation.DE, True)}, _
            {"DJ", New Country("DJ", My.Resources.CountriesTranslation.DJ, False)}, _
            {"DK", New Country("DK", My.Resources.CountriesTranslation.DK, True)}, _
            {"DM", New Country("DM", My.Resources.CountriesTranslation.DM, False)}, _
            {"DO", New Country("DO", My.Resources.CountriesTranslation._DO, False)}, _
            {"DZ", New Country("DZ", My.Resources.CountriesTranslation.DZ, True)}, _
            {"EC", New Country("EC", My.Resources.CountriesTranslation.EC, False)}, _
            {"EE", New Country("EE", My.Resources.CountriesTranslation.EE, True)}, _
            {"EG", New Country("EG", My.Resources.CountriesTranslation.EG, False)}, _
            {"EN", New Country("EN", My.Resources.CountriesTranslation.EN, True)}, _
            {"ER", New Country("ER", My.Resources.CountriesTranslation.ER, False)}, _
            {"ES", New Country("ES", My.Resources.CountriesTranslation.ES, True)}, _
            {"ET", New Country("ET", My.Resources.CountriesTranslation.ET, False)}, _
            {"EU", New Country("EU", My.Resources.CountriesTranslation.EU, False)}, _
            {"FI", New Country("FI", My.Resources.CountriesTranslation.FI, True)}, _
            {"FJ", New Country("FJ", My.Resources.CountriesTranslation.FJ, False)}, _
            {"FM", New Country("FM", My.Resources.CountriesTranslation.FM, False)}, _
            {"FO", New Country("FO", My.Resources.CountriesTranslation.FO, True)}, _
            {"FR", New Country("FR", My.Resources.CountriesTranslation.FR, True)}, _
            {"GA", New Country("GA", My.Resources.CountriesTranslation.GA, False)}, _
            {"GB", New Country("GB", My.Resources.CountriesTranslation.GB, True)}, _
            {"GD", New Country("GD", My.Resources.CountriesTranslation.GD, False)}, _
            {"GE", New Country("GE", My.Resources.CountriesTranslation.GE, True)}, _
            {"GF", New Country("GF", My.Resources.CountriesTranslation.GF, False)}, _
            {"GH", New Country("GH", My.Resources.CountriesTranslation.GH, False)}, _
            {"GI", New Country("GI", My.Resources.CountriesTranslation.GI, False)}, _
            {"GL", New Country("GL", My.Resources.CountriesTranslation.GL, True)}, _
            {"GM", New Country("GM", My.Resources.CountriesTranslation.GM, False)}, _
            {"GN", New Country("GN", My.Resources.CountriesTranslation.GN, False)}, _
            {"GP", New Country("GP", My.Resources.CountriesTranslation.GP, False)}, _
            {"GQ", New Country("GQ", My.Resources.CountriesTranslation.GQ, False)}, _
            {"GR", New Country("GR", My.Resources.CountriesTranslation.GR, True)}, _
            {"GT", New Country("GT", My.Resources.CountriesTranslation.GT, False)}, _
            {"GU", New Country("GU", My.Resources.CountriesTranslation.GU, True)}, _
            {"GW", New Country("GW", My.Resources.CountriesTranslation.GW, False)}, _
            {"GY", New Country("GY", My.Resources.CountriesTranslation.GY, False)}, _
            {"HK", New Country("HK", My.Resources.CountriesTranslation.HK, False)}, _
            {"HN", New Country("HN", My.Resources.CountriesTranslation.HN, False)}, _
            {"HO", New Country("HO", My.Resources.CountriesTranslation.HO, True)}, _
            {"HR", New Country("HR", My.Resources.CountriesTranslation.HR, True)}, _
            {"HT", New Country("HT", My.Resources.CountriesTranslation.HT, False)}, _
            {"HU", New Country("HU", My.Resources.CountriesTranslation.HU, True)}, _
            {"IS", New Country("IS", My.Resources.CountriesTranslation._IS, False)}, _
            {"ID", New Country("ID", My.Resources.CountriesTranslation.ID, True)}, _
            {"IE", New Country("IE", My.Resources.CountriesTranslation.IE, False)}, _
            {"IL", New Country("IL", My.Resources.CountriesTranslation.IL, True)}, _
            {"IN", New Country("IN", My.Resources.CountriesTranslation._IN, True)}, _
            {"IQ", New Country("IQ", My.Resources.CountriesTranslation.IQ, False)}, _
            {"IR", New Country("IR", My.Resources.CountriesTranslation.IR, False)}, _
            {"IT", New Country("IT", My.Resources.CountriesTranslation.IT, True)}, _
            {"JM", New Country("JM", My.Resources.CountriesTranslation.JM, False)}, _
            {"JO", New Country("JO", My.Resources.CountriesTranslation.JO, False)}, _
            {"JP", New Country("JP", My.Resources.CountriesTranslation.JP, True)}, _
            {"KE", New Country("KE", My.Resources.CountriesTranslation.KE, False)}, _
            {"KH", New Country("KH", My.Resources.CountriesTranslation.KH, False)}, _
            {"KI", New Country("KI", My.Resources.CountriesTranslation.KI, False)}, _
            {"KN", New Country("KN", My.Resources.CountriesTranslation.KN, False)}, _
            {"KO", New Country("KO", My.Resources.CountriesTranslation.KO, True)}, _
            {"KR", New Country("KR", My.Resources.CountriesTranslation.KR, True)}, _
            {"KW", New Country("KW", My.Resources.CountriesTranslation.KW, False)}, _
            {"KY", New Country("KY", My.Resources.CountriesTranslation.KY, False)}, _
            {"KZ", New Country("KZ", My.Resources.CountriesTranslation.KZ, True)}, _
            {"LA", New Country("LA", My.Resources.CountriesTranslation.LA, False)}, _
            {"LB", New Country("LB", My.Resources.CountriesTranslation.LB, False)}, _
            {"LC", New Country("LC", My.Resources.CountriesTranslation.LC, False)}, _
            {"LI", New Country("LI", My.Resources.CountriesTranslation.LI, True)}, _
            {"LK", New Country("LK", My.Resources.CountriesTranslation.LK, True)}, _
            {"LR", New Country("LR", My.Resources.CountriesTranslation.LR, False)}, _
            {"LS", New Country("LS", My.Resources.CountriesTranslation.LS, False)}, _
            {"LT", New Country("LT", My.Resources.CountriesTranslation.LT, True)}, _
            {"LU", New Country("LU", My.Resources.CountriesTranslation.LU, True)}, _
            {"LV", New Country("LV", My.Resources.CountriesTranslation.LV, True)}, _
            {"MA", New Country("MA", My.Resources.CountriesTranslation.MA, False)}, _
            {"MB", New Country("MB", My.Resources.CountriesTranslation.MB, False)}, _
            {"MC", New Country("MC", My.Resources.CountriesTranslation.MC, False)}, _
            {"MD", New Country("MD", My.Resources.CountriesTranslation.MD, False)}, _
            {"ME", New Country("ME", My.Resources.CountriesTranslation._ME, True)}, _
            {"MG", New Country("MG", My.Resources.CountriesTranslation.MG, True)}, _
            {"MH", New Country("MH", My.Resources.CountriesTranslation.MH, True)}, _
            {"MK", New Country("MK", My.Resources.CountriesTranslation.MK, True)}, _
            {"ML", New Country("ML", My.Resources.CountriesTranslation.ML, False)}, _
            {"MM", New Country("MM", My.Resources.CountriesTranslation.MM, False)}, _
            {"MN", New Country("MN", My.Resources.CountriesTranslation.MN, True)}, _
            {"MO", New Country("MO", My.Resources.CountriesTranslation.MO, False)}, _
            {"MP", New Country("MP", My.Resources.CountriesTranslation.MP, False)}, _
            {"MQ", New Country("MQ", My.Resources.CountriesTranslation.MQ, True)}, _
            {"MR", New Country("MR", My.Resources.CountriesTranslation.MR, False)}, _
            {"MS", New Country("MS", My.Resources.CountriesTranslation.MS, False)}, _
            {"MT", New Country("MT", My.Resources.CountriesTranslation.MT, False)}, _
            {"MU", New Country("MU", My.Resources.CountriesTranslation.MU, False)}, _
            {"MV", New Country("MV", My.Resources.CountriesTranslation.MV, False)}, _
            {"MW", New Country("MW", My.Resources.CountriesTranslation.MW, False)}, _
            {"MX", New Country("MX", My.Resources.CountriesTranslation.MX, True)}, _
            {"MY", New Country("MY", My.Resources.CountriesTranslation.MY, True)}, _
            {"MZ", New Country("MZ", My.Resources.CountriesTranslation.MZ, False)}, _
            {"NA", New Country("NA", My.Resources.CountriesTranslation.NA, False)}, _
            {"NB", New Country("NB", My.Resources.CountriesTranslation.NB, True)}, _
            {"NC", New Country("NC", My.Resources.CountriesTranslation.NC, False)}, _
            {"NE", New Country("NE", My.Resources.CountriesTranslation.NE, False)}, _
            {"NF", New Country("NF", My.Resources.CountriesTranslation.NF, False)}, _
            {"NG", New Country("NG", My.Resources.CountriesTranslation.NG, False)}, _
            {"NI", New Country("NI", My.Resources.CountriesTranslation.NI, False)}, _
            {"NL", New Country("NL", My.Resources.CountriesTranslation.NL, True)}, _
            {"NO", New Country("NO", My.Resources.CountriesTranslation.NO, True)}, _
            {"NP", New Country("NP", My.Resources.CountriesTranslation.NP, False)}, _
            {"NT", New Country("NT", My.Resources.CountriesTranslation.NT, True)}, _
            {"NU", New Country("NU", My.Resources.CountriesTranslation.NU, False)}, _
            {"NV", New Country("NV", My.Resources.CountriesTranslation.NV, False)}, _
            {"NZ", New Country("NZ", My.Resources.CountriesTranslation.NZ, True)}, _
            {"OM", New Country("OM", My.Resources.CountriesTranslation.OM, False)}, _
            {"PA", New Country("PA", My.Resources.CountriesTranslation.PA, False)}, _
            {"PE", New Country("PE", My.Resources.CountriesTranslation.PE, False)}, _
            {"PF", New Country("PF", My.Resources.CountriesTranslation.PF, False)}, _
            {"PG", New Country("PG", My.Resources.CountriesTranslation.PG, False)}, _
            {"PH", New Country("PH", My.Resources.CountriesTranslation.PH, True)}, _
            {"PK", New Country("PK", My.Resources.CountriesTranslation.PK, True)}, _
            {"PL", New Country("PL", My.Resources.CountriesTranslation.PL, True)}, _
            {"PO", New Country("PO", My.Resources.CountriesTranslation.PO, True)}, _
            {"PR", New Country("PR", My.Resources.CountriesTranslation.PR, True)}, _
            {"PT", New Country("PT", My.Resources.CountriesTranslation.PT, True)}, _
            {"PW", New Country("PW", My.Resources.CountriesTranslation.PW, False)}, _
            {"PY", New Country("PY", My.Resources.CountriesTranslation.PY, False)}, _
            {"QA", New Country("QA", My.Resources.CountriesTranslation.QA, False)}, _
            {"RE", New Country("RE", My.Resources.CountriesTranslation.RE, True)}, _
            {"RO", New Country("RO", My.Resources.CountriesTranslation.RO, False)}, _
            {"RT", New Country("RT", My.Resources.CountriesTranslation.RT, False)}, _
            {"RU", New Country("RU", My.Resources.CountriesTranslation.RU, True)}, _
            {"RW", New Country("RW", My.Resources.CountriesTranslation.RW, False)}, _
            {"SA", New Country("SA", My.Resources.CountriesTranslation.SA, True)}, _
            {"SB", New Country("SB", My.Resources.CountriesTranslation.SB, False)}, _
            {"SC", New Country("SC", My.Resources.CountriesTranslation.SC, False)}, _
            {"SD", New Country("SD", My.Resources.CountriesTranslation.SD, False)}, _
            {"SE", New Country("SE", My.Resources.CountriesTranslation.SE, True)}, _
            {"SF", New Country("SF", My.Resources.CountriesTranslation.SF, True)}, _
            {"SG", New Country("SG", My.Resources.CountriesTranslation.SG, True)}, _
            {"SI", New Country("SI", My.Resources.CountriesTranslation.SI, True)}, _
            {"SK", New Country("SK", My.Resources.CountriesTranslation.SK, True)}, _
            {"SL", New Country("SL", My.Resources.CountriesTranslation.SL, False)}, _
            {"SM", New Country("SM", My.Resources.CountriesTranslation.SM, True)}, _
            {"SN", New Country("SN", My.Resources.CountriesTranslation.SN, False)}, _
            {"SP", New Country("SP", My.Resources.CountriesTranslation.SP, False)}, _
            {"SR", New Country("SR", My.Resources.CountriesTranslation.SR, False)}, _
            {"SS", New Country("SS", My.Resources.CountriesTranslation.SS, False)}, _
            {"SV", New Country("SV", My.Resources.CountriesTranslation.SV, False)}, _
            {"SW", New Country("SW", My.Resources.CountriesTranslation.SW, False)}, _
            {"SX", New Country("SX", My.Resources.CountriesTranslation.SX, True)}, _
            {"SY", New Country("SY", My.Resources.CountriesTranslation.SY, False)}, _
            {"SZ", New Country("SZ", My.Resources.CountriesTranslation.SZ, False)}, _
            {"TA", New Country("TA", My.Resources.CountriesTranslation.TA, False)}, _
            {"TB", New Country("TB", My.Resources.CountriesTranslation.TB, False)}, _
            {"TC", New Country("TC", My.Resources.CountriesTranslation.TC, False)}, _
            {"TD", New Country("TD", My.Resources.CountriesTranslation.TD, False)}, _
            {"TG", New Country("TG", My.Resources.CountriesTranslation.TG, False)}, _
            {"TH", New Country("TH", My.Resources.CountriesTranslation.TH, True)}, _
            {"TI", New Country("TI", My.Resources.CountriesTranslation.TI, False)}, _
            {"TL", New Country("TL", My.Resources.CountriesTranslation.TL, False)}, _
            {"TN", New Country("TN", My.Resources.CountriesTranslation.TN, False)}, _
            {"TO", New Country("TO", My.Resources.CountriesTranslation._TO, False)}, _
            {"TR", New Country("TR", My.Resources.CountriesTranslation.TR, True)}, _
            {"TT", New Country("TT", My.Resources.CountriesTranslation.TT, False)}, _
            {"TU", New Country("TU", My.Resources.CountriesTranslation.TU, True)}, _
            {"TV", New Country("TV", My.Resources.CountriesTranslation.TV, False)}, _
            {"TW", New Country("TW", My.Resources.CountriesTranslation.TW, True)}, _
            {"TZ", New Country("TZ", My.Resources.CountriesTranslation.TZ, False)}, _
            {"UA", New Country("UA", My.Resources.CountriesTranslation.UA, True)}, _
            {"UG", New Country("UG", My.Resources.CountriesTranslation.UG, False)}, _
            {"UI", New Country("UI", My.Resources.CountriesTranslation.UI, False)}, _
            {"US", New Country("US", My.Resources.CountriesTranslation.US, True)}, _
            {"UV", New Country("UV", My.Resources.CountriesTranslation.UV, True)}, _
            {"UY", New Country("UY", My.Resources.CountriesTranslation.UY, True)}, _
            {"UZ", New Country("UZ", My.Resources.CountriesTranslation.UZ, True)}, _
            {"VC", New Country("VC", My.Resources.CountriesTranslation.VC, False)}, _
            {"VE", New Country("VE", My.Resources.CountriesTranslation.VE, False)}, _
            {"VG", New Country("VG", My.Resources.CountriesTranslation.VG, False)}, _
            {"VI", New Country("VI", My.Resources.CountriesTranslation.VI, True)}, _
            {"VL", New Country("VL", My.Resources.CountriesTranslation.VL, True)}, _
            {"VN", New Country("VN", My.Resources.CountriesTranslation.VN, True)}, _
            {"VR", New Country("VR", My.Resources.CountriesTranslation.VR, False)}, _
            {"VU", New Country("VU", My.Resources.CountriesTranslation.VU, False)}, _
            {"WF", New Country("WF", My.Resources.CountriesTranslation.WF, False)}, _
            {"WK", New Country("WK", My.Resources.CountriesTranslation.WK, False)}, _
            {"WL", New Country("WL", My.Resources.CountriesTranslation.WL, True)}, _
            {"WS", New Country("WS", My.Resources.CountriesTranslation.WS, False)}, _
            {"YA", New Country("YA", My.Resources.CountriesTranslation.YA, True)}, _
            {"YE", New Country("YE", My.Resources.CountriesTranslation.YE, False)}, _
            {"ZA", New Country("ZA", My.Resources.CountriesTranslation.ZA, True)}, _
            {"ZM", New Country("ZM", My.Resources.CountriesTranslation.ZM, False)}, _
            {"ZR", New Country("ZR", My.Resources.CountriesTranslation.ZR, False)}, _
            {"ZW", New Country("ZW", My.Resources.CountriesTranslation.ZW, False)}
        }
        ' The initializer outgrows the starting capacity of 100, so TrimExcess shrinks the
        ' capacity back to the number of entries.
        countriesList.TrimExcess()
        Return countriesList
    End Function

    ''' <summary>
    ''' Built once on the first read and then shared; it pairs the Ship, Exception and Delivery
    ''' notification codes with their translated texts, in that order.
    ''' </summary>
    Dim _notificationReasons As List(Of NotificationReasonWrapper)
    Public ReadOnly Property NotificationReasons() As List(Of NotificationReasonWrapper)
        Get
            If _notificationReasons Is Nothing Then
                _notificationReasons = GetNotificationReasons()
            End If
            Return _notificationReasons
        End Get
    End Property

    Private Function GetNotificationReasons() As List(Of NotificationReasonWrapper)
        Dim notificationReasonList As New List(Of NotificationReasonWrapper) _
        From {
            New NotificationReasonWrapper(UPSShippingTool._PQVEmailNotificationContainer.QVNotificationCodes.Ship, My.Resources.NotificationReasonWrapperTranslation.ShipNotification_Text),
            New NotificationReasonWrapper(UPSShippingTool._PQVEmailNotificationContainer.QVNotificationCodes.Exception, My.Resources.NotificationReasonWrapperTranslation.ExceptionNotification_Text),
            New NotificationReasonWrapper(UPSShippingTool._PQVEmailNotificationContainer.QVNotificationCodes.Delivery, My.Resources.NotificationReasonWrapperTranslation.DeliveryNotification_Text)
        }
        Return notificationReasonList
    End Function

    ''' <summary>
    ''' Same lazy pattern: GeSubjectCodes builds it once, pairing the subject codes None,
    ''' ShipmentReference1 and ShipmentReference2 with translated texts in that order.
    ''' </summary>
    Dim _subjectCodes As List(Of SubjectCodeWrapper)
    Public ReadOnly Property SubjectCodes() As List(Of SubjectCodeWrapper)
        Get
            If _subjectCodes Is Nothing Then
                _subjectCodes = GeSubjectCodes()
            End If
            Return _subjectCodes
        End Get
    End Property

    Private Function GeSubjectCodes() As List(Of SubjectCodeWrapper)
        Dim subjectCodeList As List(Of SubjectCodeWrapper) =
            New List(Of SubjectCodeWrapper) _
            From {
                New SubjectCodeWrapper(UPSShippingTool._PQVEmailNotificationContainer.QVSubjectCodes.None, My.Resources.SubjectCodeWrapperTranslation.None_Text),
                New SubjectCodeWrapper(UPSShippingTool._PQVEmailNotificationContainer.QVSubjectCodes.ShipmentReference1, My.Resources.SubjectCodeWrapperTranslation.ShipmentReference1_Text),
                New SubjectCodeWrapper(UPSShippingTool._PQVEmailNotificationContainer.QVSubjectCodes.ShipmentReference2, My.Resources.SubjectCodeWrapperTranslation.ShipmentReference2_Text)
            }
        Return subjectCodeList
    End Function

    ''' <summary>
    ''' Handler for the UserLogIn dialog's UserLoginSelected event, attached in Main; it passes the
    ''' chosen ID to LoadUserData so Benutzer is set before the licence check.
    ''' </summary>
    Private Sub UserLogedIn(ByVal sender As Object, ByVal e As Obvoza.Common.UserLoginSelectedEventArgs)
        Call LoadUserData(e.UserId)
    End Sub

    ''' <summary>
    ''' Replaces Benutzer with a new cBenutzer built from the Mitarbeiter row with this ID, passing
    ''' every text field through MakeTextValid. If no row matches or the query fails, Benutzer keeps
    ''' its previous value, which at startup is Nothing; failures are only logged.
    ''' </summary>
    Private Sub LoadUserData(ByVal UserId As Integer)
        Try
            Using dbCommando = con.GetCommand
                ' Durchwahl is aliased as Telefon so the reader can look it up under that name
                ' below.
                dbCommando.CommandText = "SELECT [Name], [Kennwort], [EMail], [Durchwahl] AS Telefon, [Fax], [Abteilung] " & _
                                         "FROM Mitarbeiter " & _
                                         "WHERE [ID] = @Id " & _
                                         "ORDER BY [Name]"
                con.AddParameter(dbCommando, DbType.Int32, "@Id").Value = UserId
                Using dbManager As New DataManager(con)
                    Using dbReader = con.ExecReader(dbCommando)
                        ' Only the first row is read; ORDER BY [Name] decides which one if several
                        ' rows share the ID.
                        If dbReader.Read Then
                            ' The ID comes from the argument, not from the row, followed by the
                            ' Name, Email, Telefon, Fax and Abteilung values in that order.
                            Benutzer = New cBenutzer(UserId, _
                                                        MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Name")), String.Empty)), _
                                                        MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Email")), String.Empty)), _
                                                        MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Telefon")), String.Empty)), _
                                                        MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Fax")), String.Empty)), _
                                                        MakeTextValid(DataProvider.GetSaveValue(Of String)(dbReader.GetValue(dbReader.GetOrdinal("Abteilung")), String.Empty)))
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
        End Try
    End Sub

#Region "Init"
    ''' <summary>
    ''' Configures the UPS shipping component. It unlocks the component once and sets a connection
    ''' timeout of 10. It applies proxy data only when ProxySettings.ProxyEnabled is True, then sets
    ''' the account credentials. Both sections are read from the exe configuration file on every
    ''' call. GetSection returns Nothing for a missing section, so the first property access then
    ''' throws, and nothing here catches it.
    ''' </summary>
    Public Sub FillShippingService(ByVal Engine As UPSShippingTool.UPSShippingService)
        Dim curConfiguration As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        Dim UPSAccountSettings As UPSAccountSettings = CType(curConfiguration.GetSection("UPSAccount"), UPSAccountSettings)
        Dim ProxySettings As ProxySettings = CType(curConfiguration.GetSection("ProxySettings"), ProxySettings)
        With Engine
            ' IsUnlocked is checked first so that repeated calls on the same engine skip the
            ' unlock.
            If Not .IsUnlocked Then Call .UnlockComponent("<SHIPPING_UNLOCK_KEY>")

            .ConnectionTimeout = 10
            ' When the proxy is disabled, the engine's proxy properties are left as they were, not
            ' reset.
            If ProxySettings.ProxyEnabled = True Then
                .ProxyEnabled = True
                .ProxyAddress = ProxySettings.Address
                .ProxyPort = ProxySettings.Port
                .ProxyID = ProxySettings.UserId
                .ProxyPassword = ProxySettings.Password
            End If

            .UPSUserID = UPSAccountSettings.UserId
            .UPSPassword = UPSAccountSettings.Password
            .UPSAccessLicenseNumber = UPSAccountSettings.AccessLicencNumber
        End With
    End Sub

    ''' <summary>
    ''' Same steps as FillShippingService for the tracking component, with its own unlock key; both
    ''' read the same UPSAccount and ProxySettings sections.
    ''' </summary>
    Public Sub FillTrackingService(ByVal Engine As UPSTrackingTool.UPSTrackingService)
        Dim curConfiguration As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        Dim UPSAccountSettings As UPSAccountSettings = CType(curConfiguration.GetSection("UPSAccount"), UPSAccountSettings)
        Dim ProxySettings As ProxySettings = CType(curConfiguration.GetSection("ProxySettings"), ProxySettings)
        With Engine
            If Not .IsUnlocked Then Call .UnlockComponent("<TRACKING_UNLOCK_KEY>")

            .ConnectionTimeout = 10
            If ProxySettings.ProxyEnabled = True Then
                .ProxyEnabled = True
                .ProxyAddress = ProxySettings.Address
                .ProxyPort = ProxySettings.Port
                .ProxyID = ProxySettings.UserId
                .ProxyPassword = ProxySettings.Password
            End If

            .UPSUserID = UPSAccountSettings.UserId
            .UPSPassword = UPSAccountSettings.Password
            .UPSAccessLicenseNumber = UPSAccountSettings.AccessLicencNumber
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Entry point; the order of steps matters because later steps use state set by earlier ones,
    ''' con before any query and Benutzer before the licence check. A cancelled dialog returns early
    ''' and ends the program without showing frmMain.
    ''' </summary>
    Public Sub Main()
        ' Called before any form is created, as DevExpress form skinning requires.
        DevExpress.Skins.SkinManager.EnableFormSkins()

        ' Zusätzliche Anwendungs-spezifische Initialisierung
        Programm.Entwicklungsmodus = False
#If DEBUG Then
        _testIt = False
#Else
        _testIt = False
#End If

        Try
            ' A failure here is logged and leaves con as Nothing, which leads to the setup dialog
            ' below.
            con = DataProvider.GetFromConfiguration("Default")
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
        End Try
        If con Is Nothing Then
            ' Shown only when no configured connection could be created; any result other than OK
            ' returns from Main and ends the program, and after OK con is used directly by the
            ' Select below.
            With New frmDBsetup
                .WindowState = FormWindowState.Normal
                .StartPosition = FormStartPosition.CenterScreen
                .Start = True
                .Text &= " - Verbinden"
                If .ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End With
        End If

        ' Records the type name used by SetProgramInfo and hands the connection details to
        ' Universal4.Database; for any other connection type neither happens.
        Select Case con.DatabaseType
            Case DataProvider.ConnectionType.Access
                Programm.Datenbank = "Access"
                ' The string is split on ";" and only exactly four parts are passed on, using the
                ' second part without "Data Source=". Example: "Provider=X;Data
                ' Source=C:\db.mdb;User Id=u;Password=p" passes "C:\db.mdb", while a trailing ";"
                ' makes five parts and skips DBSConnect.
                Dim neueConParameter() As String = Split(con.cnString, ";")
                If neueConParameter.Length = 4 Then Call Universal4.Database.DBSConnect(neueConParameter(1).Replace("Data Source=", ""))
            Case DataProvider.ConnectionType.Sybase
                Programm.Datenbank = "Sybase"
                ' Universal4.Database gets the Connection of a command from a clone of con, not
                ' con's own command.
                Universal4.Database.DB = CType(con.Clone, DataProvider).GetCommand.Connection
            Case DataProvider.ConnectionType.SqlServer
                Programm.Datenbank = "SQL Server"
                ' Expects exactly four parts in the fixed order Data Source, Initial Catalog, User
                ' Id, Password. Example: "Data Source=srv;Initial Catalog=db;User Id=u;Password=p"
                ' becomes DBSConnect("srv", "db", "u", "p"). Prefixes are removed
                ' case-sensitively, so a different order or spelling passes unstripped values, and
                ' any other part count skips the call.
                Dim conParameter() As String = Split(con.cnString, ";")
                If conParameter.Length = 4 Then Call Universal4.Database.DBSConnect(conParameter(0).Replace("Data Source=", "").Trim, conParameter(1).Replace("Initial Catalog=", "").Trim, conParameter(2).Replace("User Id=", "").Trim, conParameter(3).Replace("Password=", "").Trim)
        End Select

        ' With /BID=<number> the login dialog is skipped and that user is loaded directly;
        ' Integer.Parse throws FormatException for a non-numeric value, and Main does not catch
        ' it.
        Dim SBenutzerID As String = GebeKommandozeilenParameter("BID")
        If String.IsNullOrEmpty(SBenutzerID) Then
            ' Die erforderliche Dialogfeldbox "Benutzeranmeldung" 
            With New UserLogIn(con)
                .WindowState = FormWindowState.Normal
                .StartPosition = FormStartPosition.CenterScreen
                ' Attached before ShowDialog so that a selection made in the dialog reaches
                ' LoadUserData.
                AddHandler .UserLoginSelected, AddressOf UserLogedIn

                ' Cancelling the login returns from Main and ends the program.
                If .ShowDialog <> DialogResult.OK Then
                    Exit Sub
                End If
            End With
        Else
            LoadUserData(Integer.Parse(SBenutzerID))
        End If

        ' ## Lizenzcheck ##
        Select Case Lizenz.User_Anmelden(Benutzer.ID, Lizenz.ProgrammType.UPSModul)
            ' On NochEinmalVersuchen the registration is tried exactly once more, and any result
            ' other than Erfolgreich then ends the process with End. Results not listed here,
            ' including Erfolgreich on the first try, let startup continue.
            Case Lizenz.ErgebnisAnmeldung.NochEinmalVersuchen
                If Lizenz.User_Anmelden(Benutzer.ID, Lizenz.ProgrammType.UPSModul) = Lizenz.ErgebnisAnmeldung.Erfolgreich Then
                    ' Lizenz wurde automatisch hinzugefügt
                Else
                    ' keine Lizenz vorhanden => beenden
                    End
                End If
            ' Abbruch stops the process at once; End does not return from Main, so no form is
            ' shown.
            Case Lizenz.ErgebnisAnmeldung.Abbruch

                End
        End Select

        'Absenderadresse laden
        LadeAbsender()

        ' Systemparameter initialisieren
#If DEBUG Then
        ' Reads XMLpfad from section WorldShip of the Ini file, passing the XML folder under the
        ' program's start directory as INIRead's default; both build branches do the same.
        UPS.WorldShipXML = Universal4.Database.NINS(Universal4.FileIO.INIRead(New cProgramm().INI, "WorldShip", "XMLpfad", IO.Path.Combine(Application.StartupPath, "XML")), "", "")
#Else
        UPS.WorldShipXML = Universal4.Database.NINS(Universal4.FileIO.INIRead(New cProgramm().INI, "WorldShip", "XMLpfad", IO.Path.Combine(Application.StartupPath, "XML")), "", "")
#End If

        'Ländervorgaben laden
        LadeStaatenUndProvinzen()

        ' Im letzten Schritt die MDIform starten
        Dim MDIfrm As New frmMain
        ' frmMain is shown before Application.Run so the shipment form below can be attached to it
        ' as an MDI child.
        With MDIfrm
            .WindowState = FormWindowState.Normal
            .StartPosition = FormStartPosition.CenterScreen
            .Show()
        End With

        ' Only when started with /BID is a frmShipment opened at once, maximised inside frmMain.
        If Not String.IsNullOrEmpty(SBenutzerID) Then
            Dim auftragsplanung As New frmShipment(True)
            With auftragsplanung
                .MdiParent = MDIfrm
                .WindowState = FormWindowState.Maximized
                .StartPosition = FormStartPosition.CenterParent
                .Show()
            End With
        End If
        ' Runs the message loop until frmMain closes; Main then returns and the program ends.
        Application.Run(MDIfrm)
    End Sub
End Module
