Imports Universal4.FileIO
Imports Obvoza.Data
Imports Boxes4
Imports System.Data.Common
Public Class UserLogIn
#Region " Deklarationen "
    Private cn As DataProvider
    ''' <summary>
    ''' Eigenschaft mit der ID des gewählten Benutzers.
    ''' </summary>
    ''' <value>Ganzzahliger Wert zwischen 0 und 999999999. Wenn -1, dann kein Benutzer ausgewählt.</value>
    ''' <returns>Ganzzahliger Wert.</returns>
    ''' <remarks>Wenn keine Benutzer ausgewählt, dann wirft das System eine Ausnahme mit "No reference to an object...", um anzuzeigen,
    ''' dass kein Objekt ausgewählt. Dies ist erledigt, weil wenn kein Benutzer ausgewählt ist, dann lässt sich auf die Programm nicht betreten!</remarks>
    Public ReadOnly Property SelectedUserId() As Integer
        Get
            If mSelectedUserId = -1 Then Throw New NullReferenceException
            Return mSelectedUserId
        End Get
    End Property
    ''' <summary>
    ''' <see cref="Integer">ID</see> des gewählten Benutzers. Anfangswert: -1
    ''' </summary>
    ''' <remarks></remarks>
    Private mSelectedUserId As Integer = -1
#End Region
    Public Event UserLoginSelected(sender As Object, e As UserLoginSelectedEventArgs)

#Region " Konstruktoren "
    ''' <summary>
    ''' Standardkonstruktor mit einer <see cref="DataProvider">Datenbankverbindung</see>.
    ''' </summary>
    ''' <param name="Connection">Eine <see cref="DataProvider">Datenbankverbindung</see>.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Connection As DataProvider)
        DevExpress.Skins.SkinManager.EnableFormSkins()
        InitializeComponent()
        Localize()
        Me.cn = Connection
    End Sub
#End Region

#Region " Funktionen "
    ''' <summary>
    ''' Funktion zum Anpassen der Bezeichnungen der Elementen an aktuelle Sprache.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Localize()
        Dim localizeResources As New System.Resources.ResourceManager("Obvoza.Common.UserLogInTranslation", Me.GetType.Assembly)
        Me.Text = localizeResources.GetString("UserLogIn_Text")
        Me.lblCompany.Text = localizeResources.GetString("lblCompany_Text")
        Me.lblUser.Text = localizeResources.GetString("lblUser_Text")
        Me.lblPassword.Text = localizeResources.GetString("lblPassword_Text")
        Me.cmdLogIn.Text = localizeResources.GetString("cmdLogIn_Text")
        Me.cmdCancel.Text = localizeResources.GetString("cmdCancel_Text")
    End Sub
    ''' <summary>
    ''' Funktion zum Laden der Datendaten.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub loadData()
        Dim cmd As DbCommand = Nothing
        Dim CommandText As String = Nothing
        Dim ParameterList As ArrayList = Nothing

        lockForm(True)
        Try
            cmd = cn.GetCommand("SELECT [Nummer], [Name] FROM [Firmenstamm] ORDER BY [Name]")
            Me.setCompanyDataSource(cn.ReadData(cmd))
            cmd.Dispose()
            cmd = cn.GetCommand("SELECT [Id], [Name] FROM [Mitarbeiter] ORDER BY [Name]")
            Me.setUserDataSource(cn.ReadData(cmd))
        Catch ex As Exception
            lockForm(False)
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        Finally
            If Not IsNothing(cmd) Then cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Funktion zum Laden die Firmengen.
    ''' </summary>
    ''' <param name="Data">Datentabelle mit die Firmengen.</param>
    ''' <remarks></remarks>
    Private Sub setCompanyDataSource(ByVal Data As DataTable)
        Try
            For Each dr As DataRow In Data.Rows
                Me.cmbCompany.Properties.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem(DataProvider.GetSaveValue(Of String)(dr.Item("Name"), ""), dr.Item("Nummer")))
            Next
            If Me.cmbCompany.Properties.Items.Count <> 0 Then Me.cmbCompany.SelectedIndex = 0
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub
    ''' <summary>
    ''' Funktion zum Laden der Benutzer.
    ''' </summary>
    ''' <param name="Data">Datentabelle mit die Benutzer.</param>
    ''' <remarks></remarks>
    Private Sub setUserDataSource(ByVal Data As DataTable)
        Try
            For Each dr As DataRow In Data.Rows
                Me.lstUser.Items.Add(dr.Item("Name"), Convert.ToInt32(dr.Item("Id")))
            Next
            If Me.lstUser.Items.Count <> 0 Then Me.lstUser.SelectedIndex = 0
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        Finally
            lockForm(False)
        End Try
    End Sub
    ''' <summary>
    ''' Delegat zum Sperren und Freischalten der Formularmaske.
    ''' </summary>
    ''' <param name="Lock">Boolische Wert zum Sperren oder Freischalten.</param>
    ''' <remarks></remarks>
    Private Delegate Sub lockFromDelegate(ByVal Lock As Boolean)
    Private Sub lockForm(ByVal Lock As Boolean)
        If Me.InvokeRequired Then
            Dim d As New lockFromDelegate(AddressOf lockForm)
            Dim args() As Object = New Object() {Lock}
            Me.Invoke(d, args)
        Else
            cmdLogIn.Enabled = Not Lock
            If Lock Then
                Me.Cursor = Cursors.WaitCursor
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Verschlüsselungsmethode.
    ''' </summary>
    ''' <param name="Key">Zu verschlüsselnde Zeichenkette.</param>
    ''' <returns>Verschlüsselter Passwort.</returns>
    ''' <remarks></remarks>
    Private Function Encrypt(ByVal Key As String) As String
        Dim curChar As Integer = 0
        Dim encPassword As String = ChrW(167)
        For I As Integer = 0 To Key.Length - 1
            curChar = Asc(Key.Substring(I, 1))
            If curChar > 128 Then curChar -= 128 Else curChar += 128
            encPassword &= Chr(curChar)
        Next
        Return encPassword
    End Function
    ''' <summary>
    ''' Funktion zum Prüfen der Passwort.
    ''' </summary>
    ''' <param name="UserId">Benutzer-ID.</param>
    ''' <param name="Password">Passwort.</param>
    ''' <returns>True, wenn Passwort richtig, sonst False.</returns>
    ''' <remarks></remarks>
    Private Function LogIn(ByVal UserId As Integer, ByVal Password As String) As Boolean
        Dim cmd As DbCommand = Nothing
        Dim data As DataTable = Nothing
        Try
            cmd = cn.GetCommand("SELECT [Id] FROM [Mitarbeiter] WHERE [Id] = @Id AND ([Kennwort] = @Password1 OR [Kennwort] = @Password2)")
            cn.AddParameter(cmd, DbType.Int32, "@Id", UserId)
            cn.AddParameter(cmd, DbType.String, "@Password1", 50, Password)
            cn.AddParameter(cmd, DbType.String, "@Password2", 50, Me.Encrypt(Password))
            data = cn.ReadData(cmd)
            Return data.Rows.Count <> 0
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Return False
        Finally
            If Not IsNothing(data) Then data.Dispose()
            If Not IsNothing(cmd) Then cmd.Dispose()
        End Try
    End Function

#End Region

#Region " Handles "
    Private Sub CreditSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        loadData()
    End Sub
    ''' <summary>
    ''' Überprüfung des Passwortes bei Click auf die Schaltfläche.
    ''' </summary>
    ''' <param name="sender">Default!</param>
    ''' <param name="e">Default!</param>
    ''' <remarks></remarks>
    Private Sub cmdLogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogIn.Click
        If Me.lstUser.SelectedItem Is Nothing Then Exit Sub
        If LogIn(DirectCast(Me.lstUser.SelectedItem, DevExpress.XtraEditors.Controls.ImageListBoxItem).ImageIndex, Me.txtPassword.Text) Then
            Try
                FirmData.Init(cn, Convert.ToString(DirectCast(Me.cmbCompany.SelectedItem, DevExpress.XtraEditors.Controls.ImageComboBoxItem).Value))
                mSelectedUserId = DirectCast(Me.lstUser.SelectedItem, DevExpress.XtraEditors.Controls.ImageListBoxItem).ImageIndex
                Dim eUserLogin As New UserLoginSelectedEventArgs(mSelectedUserId)
                RaiseEvent UserLoginSelected(Me, eUserLogin)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Hide()
            Catch ex As ObvozaException
            Catch ex As Exception
                WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            End Try
        Else
            Dim mbox As New Boxes4.ExtMessageBox
            Dim localizeResources As New System.Resources.ResourceManager("Obvoza.Common.UserLogInTranslation", Me.GetType.Assembly)
            mbox.ShowMe(localizeResources.GetString("Error1_Text"), Me.Text, Boxes4.ExtMessageBox.Buttons.OK, _
                        Me.Text, Boxes4.ExtMessageBox.IconTypes.Fehler, Boxes4.ExtMessageBox.ButtonNames.OK, _
                        System.Drawing.ContentAlignment.MiddleCenter)
            Me.txtPassword.Focus()
            Me.txtPassword.SelectAll()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lstUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUser.Click
        Me.txtPassword.Focus()
    End Sub
#End Region

End Class

Public Class UserLoginSelectedEventArgs
    Inherits EventArgs
    Public Sub New(ByVal UserId As Integer)
        _UserId = UserId
    End Sub
    Private _UserId As Integer = -1
    Public ReadOnly Property UserId() As Integer
        Get
            Return _UserId
        End Get
    End Property
End Class
