Imports Universal4.Database
Imports Universal4.FileIO
Imports DevExpress.XtraEditors

''' <summary>
''' Verbindungseinstellungen: Datenbankart, Server, Datenbank (bei Access die Datei), Benutzer, Kennwort,
''' Windows-Anmeldung und automatisches Verbinden. Gespeichert wird mit OK in der Sektion [Connection] der
''' Programm-INI, aus der auch DatabaseConnection den Schlüssel WinAuth liest.
''' </summary>
Friend Class DatabaseConnectionForm
    Inherits Eingabedialog

    ' Angeboten werden SQL Server (1) und Access (2), die beiden Arten, mit denen sich jede Connect-Variante verbindet
    Private cmbTyp As New ComboBoxEdit
    Private txtServer As New TextEdit
    Private txtDatenbank As New TextEdit
    Private txtBenutzer As New TextEdit
    Private txtKennwort As New TextEdit
    Private chkWinAuth As New CheckEdit With {.Text = My.Resources._Translation.DB_WinAuth}
    Private chkAutoConnect As New CheckEdit With {.Text = My.Resources._Translation.DB_AutoConnect}
    Private lblTyp As LabelControl

    Public Sub New()
        Me.Text = My.Resources._Translation.DB_ConnectionSettings
        cmbTyp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbTyp.Properties.Items.AddRange(New Object() {"SQL Server", "Access"})
        txtKennwort.Properties.PasswordChar = "*"c
        btnOK.DialogResult = DialogResult.OK
        lblTyp = Zeile(My.Resources._Translation.DB_TypeOfDatabase, cmbTyp)
        Zeile(My.Resources._Translation.DB_ServerIP, txtServer)
        Zeile(My.Resources._Translation.DB_Database, txtDatenbank)
        Zeile(My.Resources._Translation.DB_Username, txtBenutzer)
        Zeile(My.Resources._Translation.DB_Password, txtKennwort)
        Zeile("", chkWinAuth)
        Zeile("", chkAutoConnect)
        Knöpfe()
    End Sub

    ''' <summary>
    ''' Die gespeicherten Einstellungen; Type ist keine, solange nichts eingestellt ist.
    ''' </summary>
    Public Shared Function DatabaseGetSettings() As DatabaseConnection.StructureConnectionSettings
        Dim myStruct As New DatabaseConnection.StructureConnectionSettings
        myStruct.Type = CType(NINI(INISRead("Connection", "Type", 0)), EnumConnectionType)
        myStruct.Address = INISRead("Connection", "Server")
        myStruct.Database = INISRead("Connection", "Database")
        myStruct.User = INISRead("Connection", "User")
        myStruct.Password = INISRead("Connection", "Password")
        Return myStruct
    End Function

    ''' <summary>
    ''' Zeigt die Einstellungen zur Bestätigung oder Änderung. Ist AutoConnect gesetzt, werden gespeicherte
    ''' Einstellungen ohne Dialog bestätigt, außer die Datenbankart wird mit angeboten (Ersteinrichtung,
    ''' neue Eingabe nach einer gescheiterten Verbindung) oder ImmerAnzeigen verlangt den Dialog.
    ''' </summary>
    Public Overloads Function Show(ByVal Caption As String, ByVal HideDatabaseType As Boolean, ByVal ImmerAnzeigen As Boolean) As DatabaseConnection.StructureConnectionSettings
        Dim myStruct As DatabaseConnection.StructureConnectionSettings = DatabaseGetSettings()
        Try
            If HideDatabaseType AndAlso Not ImmerAnzeigen AndAlso myStruct.Type <> EnumConnectionType.keine AndAlso NINB(INISRead("Connection", "AutoConnect", False)) Then
                myStruct.DialogResult = DialogResult.OK
                Return myStruct
            End If

            If Not String.IsNullOrEmpty(Caption) Then Me.Text = Caption
            lblTyp.Visible = Not HideDatabaseType
            cmbTyp.Visible = Not HideDatabaseType
            cmbTyp.SelectedIndex = If(myStruct.Type = EnumConnectionType.Access, 1, 0)
            txtServer.Text = myStruct.Address
            txtDatenbank.Text = myStruct.Database
            txtBenutzer.Text = myStruct.User
            txtKennwort.Text = myStruct.Password
            chkWinAuth.Checked = NINB(INISRead("Connection", "WinAuth", False))
            chkAutoConnect.Checked = NINB(INISRead("Connection", "AutoConnect", False))

            myStruct.DialogResult = ShowDialog()
            If myStruct.DialogResult = DialogResult.OK Then
                myStruct.Type = CType(cmbTyp.SelectedIndex + 1, EnumConnectionType)
                myStruct.Address = txtServer.Text
                myStruct.Database = txtDatenbank.Text
                myStruct.User = txtBenutzer.Text
                myStruct.Password = txtKennwort.Text
                INISWrite("Connection", "Type", CInt(myStruct.Type))
                INISWrite("Connection", "Server", myStruct.Address)
                INISWrite("Connection", "Database", myStruct.Database)
                INISWrite("Connection", "User", myStruct.User)
                INISWrite("Connection", "Password", myStruct.Password)
                INISWrite("Connection", "WinAuth", chkWinAuth.Checked)
                INISWrite("Connection", "AutoConnect", chkAutoConnect.Checked)
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            myStruct.DialogResult = DialogResult.None
        End Try
        Return myStruct
    End Function
End Class
