' A consignee address editor built on AddressControl that fills its fields from two lookup dialogs
' and rewrites a leading plus in phone and fax numbers. The receiver search stores the chosen
' postal address and copies its fields into the text boxes, each cut to that box's maximum length.
' The contact-person search then passes the stored address number, or an empty string if no
' receiver was picked, to narrow its choice. Errors in both lookups are written to an error log
' instead of being raised.
Imports Universal4.Windows.Forms
Imports UPSShippingTool
Imports Obvoza.Core
Imports Obvoza.Data
Imports Obvoza.Data.DataProvider
Imports SelsaTor
Imports Universal4

Public Class AddressConsigneeControl
    Inherits AddressControl

    ''' <summary>
    ''' Assigned only by the receiver search and read by the contact search; it stays Nothing until
    ''' the first receiver lookup.
    ''' </summary>
    Private selectedAddress As PostalAddress

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Narrows the accepted source to ConsigneeAddressWrapper and hands it to the base class
    ''' unchanged.
    ''' </summary>
    Public Overloads Sub SetSource(ByVal Source As ConsigneeAddressWrapper)
        MyBase.SetSource(Source)
    End Sub

    Private Sub cmdReceiverSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReceiverSearch.Click
        Try
            ' The result replaces any earlier selection even when it is Nothing, so a later
            ' contact search then runs without the previous address number.
            Me.selectedAddress = frmEmpfänger.SelectPostalAddress(con.Clone)

            If Me.selectedAddress IsNot Nothing Then
                Dim StringHelper As String = ""

                ' TrimEnd drops the joining space when Name2 is empty, e.g. "Meyer GmbH" & " " &
                ' "" gives "Meyer GmbH".
                StringHelper = (Me.selectedAddress.Name1 & " " & Me.selectedAddress.Name2).TrimEnd
                ' Text longer than the box allows is cut to its first MaxLength characters, e.g.
                ' 14 characters into a box of 10 keeps 10.
                If StringHelper.Length > Me.txtCompanyOrName.Properties.MaxLength Then StringHelper = StringHelper.Substring(0, Me.txtCompanyOrName.Properties.MaxLength)
                Me.txtCompanyOrName.EditValue = StringHelper

                StringHelper = Me.selectedAddress.Street
                If StringHelper.Length > Me.txtStreet.Properties.MaxLength Then StringHelper = StringHelper.Substring(0, Me.txtStreet.Properties.MaxLength)
                Me.txtStreet.EditValue = StringHelper

                StringHelper = Me.selectedAddress.PostalCode
                If StringHelper.Length > Me.txtPostalCode.Properties.MaxLength Then StringHelper = StringHelper.Substring(0, Me.txtPostalCode.Properties.MaxLength)
                Me.txtPostalCode.EditValue = StringHelper

                StringHelper = Me.selectedAddress.City
                If StringHelper.Length > Me.txtCity.Properties.MaxLength Then StringHelper = StringHelper.Substring(0, Me.txtCity.Properties.MaxLength)
                Me.txtCity.EditValue = StringHelper

                ' Length is used as a Boolean, so an empty country leaves the combo box as it was;
                ' the single letter "D" is widened to the two-letter code "DE".
                If Me.selectedAddress.Country.Length Then
                    If Me.selectedAddress.Country = "D" Then
                        Me.cmbCountry.EditValue = "DE"
                    Else
                        Me.cmbCountry.EditValue = Me.selectedAddress.Country
                    End If
                End If

                StringHelper = Me.selectedAddress.TaxId
                If StringHelper.Length > Me.txtTaxId.Properties.MaxLength Then StringHelper = StringHelper.Substring(0, Me.txtTaxId.Properties.MaxLength)
                Me.txtTaxId.EditValue = StringHelper
            End If
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub btnAnsprechpartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnsprechpartner.Click
        Try
            Dim ansp As New Ansprechpartner
            Dim selectedColl As List(Of DataRow) = New List(Of DataRow)
            Dim AddressNumberHelper As String = String.Empty

            If Me.selectedAddress IsNot Nothing Then
                AddressNumberHelper = Me.selectedAddress.AddressNumber
            End If

            ' Only the first selected row is copied; nothing changes when the dialog returns False
            ' or no row was chosen.
            If Ansprechpartner.AnsprechpartnerAuswahl(Benutzer.ID, False, selectedColl, AddressNumberHelper) AndAlso selectedColl.Count > 0 Then
                Me.txtContactName.Text = Database.NINS(selectedColl(0).Item("Vorname"), "", "") & " " & Database.NINS(selectedColl(0).Item("Name"), "", "")
                Me.txtDepartment.Text = Database.NINS(selectedColl(0).Item("Abteilung"), "", "")
                ' Area code and main number are joined without a separator, e.g. "030" and
                ' "1234567" give "0301234567".
                Me.txtPhoneNumber.Text = Database.NINS(selectedColl(0).Item("Vorwahl_Telefon"), "", "") & Database.NINS(selectedColl(0).Item("Hauptwahl_Telefon"), "", "")
                Me.txtFaxNumber.Text = Database.NINS(selectedColl(0).Item("Vorwahl_Fax"), "", "") & Database.NINS(selectedColl(0).Item("Hauptwahl_Fax"), "", "")
                Me.txtEmail.Text = Database.NINS(selectedColl(0).Item("Email"), "", "")
            End If
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub txtPhoneNumber_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhoneNumber.EditValueChanged

        ' "+49 30 123" becomes "0049 30 123"; the count of 1 replaces only the first plus. Setting
        ' Text raises this event again, but the new text no longer starts with "+", so it stops.
        If Me.txtPhoneNumber.Text.StartsWith("+") Then
            Me.txtPhoneNumber.Text = Replace(Me.txtPhoneNumber.Text, "+", "00", , 1)
        End If

    End Sub

    Private Sub txtFaxNumber_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFaxNumber.EditValueChanged

        ' Same rewrite as for the phone number, applied to the fax field.
        If Me.txtFaxNumber.Text.StartsWith("+") Then
            Me.txtFaxNumber.Text = Replace(Me.txtFaxNumber.Text, "+", "00", , 1)
        End If

    End Sub

End Class
