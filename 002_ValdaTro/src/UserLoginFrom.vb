Imports Universal4.Database
Imports Universal4.FileIO
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' Anmeldung: Firma (Firmenstamm) und Mitarbeiter wählen, Kennwort des Mitarbeiters eingeben. Das
''' Kennwort gilt im Klartext und in der verschlüsselten Form, in der die WWS es speichert.
''' </summary>
Friend Class UserLoginFrom
    Inherits Eingabedialog

    Private pDB As IDbConnection
    Private cmbFirma As New ImageComboBoxEdit
    Private lstMitarbeiter As New ImageListBoxControl
    Private txtKennwort As New TextEdit

    Public Sub New()
        txtKennwort.Properties.PasswordChar = "*"c
        Zeile(My.Resources._Translation.Firm, cmbFirma)
        Zeile(My.Resources._Translation.Personell, lstMitarbeiter, 160)
        Zeile(My.Resources._Translation.Password, txtKennwort)
        Knöpfe()
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    ''' <summary>
    ''' Liest Firmen und Mitarbeiter über die Verbindung und zeigt die Anmeldung.
    ''' </summary>
    ''' <returns>Mit DialogResult OK den angemeldeten Mitarbeiter und die Firma.</returns>
    Public Overloads Function Show(ByRef DBConnection As IDbConnection, ByVal IsFibuDB As Boolean, ByVal Caption As String) As UserLogin.StructureUserLogin
        Dim myStruct As New UserLogin.StructureUserLogin
        Try
            pDB = DBConnection
            Me.Text = If(String.IsNullOrEmpty(Caption), Application.ProductName, Caption)
            Dim dt As DataTable = Nothing
            If DBRead(pDB, dt, "SELECT [Nummer], [Name] FROM [Firmenstamm] ORDER BY [Name]") Then
                For Each dr As DataRow In dt.Rows
                    cmbFirma.Properties.Items.Add(New ImageComboBoxItem(NINS(dr("Name")), NINS(dr("Nummer"))))
                Next
                If cmbFirma.Properties.Items.Count > 0 Then cmbFirma.SelectedIndex = 0
            End If
            If DBRead(pDB, dt, "SELECT [ID], [Name] FROM [Mitarbeiter] ORDER BY [Name]") Then
                For Each dr As DataRow In dt.Rows
                    lstMitarbeiter.Items.Add(NINS(dr("Name")), NINI(dr("ID")))
                Next
                If lstMitarbeiter.Items.Count > 0 Then lstMitarbeiter.SelectedIndex = 0
            End If

            myStruct.DialogResult = ShowDialog()
            If myStruct.DialogResult = DialogResult.OK Then
                Dim Mitarbeiter As ImageListBoxItem = DirectCast(lstMitarbeiter.SelectedItem, ImageListBoxItem)
                Dim Firma As ImageComboBoxItem = DirectCast(cmbFirma.SelectedItem, ImageComboBoxItem)
                myStruct.ID = Mitarbeiter.ImageIndex
                myStruct.Name = NINS(Mitarbeiter.Value)
                myStruct.FirmID = NINS(Firma.Value)
                myStruct.Firm = Firma.Description
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            myStruct.DialogResult = DialogResult.None
        End Try
        Return myStruct
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If cmbFirma.SelectedIndex < 0 OrElse lstMitarbeiter.SelectedIndex < 0 Then Exit Sub
            Dim myList As New ArrayList
            Dim dt As DataTable = Nothing
            DBSParameterAdd(myList, DirectCast(lstMitarbeiter.SelectedItem, ImageListBoxItem).ImageIndex, "ID", OleDbType.Integer, 0, False)
            DBSParameterAdd(myList, txtKennwort.Text, "Kennwort1", OleDbType.VarChar, 50, False)
            DBSParameterAdd(myList, BELRORA.Kennwort.Verschlüsseln(txtKennwort.Text), "Kennwort2", OleDbType.VarChar, 50, False)
            If DBRead(pDB, dt, "SELECT [ID] FROM [Mitarbeiter] WHERE [ID] = ? AND ([Kennwort] = ? OR [Kennwort] = ?)", myList) AndAlso dt.Rows.Count > 0 Then
                Me.DialogResult = DialogResult.OK
            Else
                XtraMessageBox.Show("Das Kennwort ist falsch.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtKennwort.Focus()
                txtKennwort.SelectAll()
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub
End Class
