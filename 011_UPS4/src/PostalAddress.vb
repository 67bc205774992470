' Builds an address object from the current row of a database reader. It reads ten columns by
' fixed position and exposes each value through plain read/write properties without change
' notification.
Imports System.Data.Common

Imports Obvoza.Data.DataProvider

Public Class PostalAddress

Private _addressNumber As String = Nothing
Private _id As Integer = -1
Private _name1 As String = Nothing
Private _name2 As String = Nothing
Private _street As String = Nothing
Private _postalCode As String = Nothing
Private _city As String = Nothing
Private _country As String = Nothing

''' <summary>
''' The reader must already be positioned on a row. Columns are taken by ordinal 0 to 9, so the
''' query's select list must keep this order. GetSaveValue receives a fallback for each column: an
''' empty string for text and -1 for Id.
''' </summary>
Public Sub New(ByVal dr As DbDataReader)
_addressNumber = GetSaveValue(Of String)(dr.GetValue(0), String.Empty)
_id = GetSaveValue(Of Integer)(dr.GetValue(1), -1)
_name1 = GetSaveValue(Of String)(dr.GetValue(2), String.Empty)
_name2 = GetSaveValue(Of String)(dr.GetValue(3), String.Empty)
' Name2 falls back to column 4 when column 3 yields Nothing or an empty string. For example, an
' empty column 3 and "Dept. B" in column 4 give Name2 "Dept. B".
If String.IsNullOrEmpty(_name2) Then
_name2 = GetSaveValue(Of String)(dr.GetValue(4), String.Empty)
End If
_street = GetSaveValue(Of String)(dr.GetValue(5), String.Empty)
_postalCode = GetSaveValue(Of String)(dr.GetValue(6), String.Empty)
_city = GetSaveValue(Of String)(dr.GetValue(7), String.Empty)
_country = GetSaveValue(Of String)(dr.GetValue(8), String.Empty)
_taxId = GetSaveValue(Of String)(dr.GetValue(9), String.Empty)
End Sub

''' <summary>
''' Although declared after the constructor, this field initializer runs before the constructor
''' body, so the value read from column 9 is kept.
''' </summary>
Private _taxId As String = Nothing
Public Property AddressNumber() As String
Get
Return _addressNumber
End Get
Set(ByVal value As String)
_addressNumber = value
End Set
End Property

Public Property Id() As Integer
Get
Return _id
End Get
Set(ByVal value As Integer)
_id = value
End Set
End Property

Public Property Name1() As String
Get
Return _name1
End Get
Set(ByVal value As String)
_name1 = value
End Set
End Property

Public Property Name2() As String
Get
Return _name2
End Get
Set(ByVal value As String)
_name2 = value
End Set
End Property

Public Property Street() As String
Get
Return _street
End Get
Set(ByVal value As String)
_street = value
End Set
End Property

Public Property PostalCode() As String
Get
Return _postalCode
End Get
Set(ByVal value As String)
_postalCode = value
End Set
End Property

Public Property City() As String
Get
Return _city
End Get
Set(ByVal value As String)
_city = value
End Set
End Property

Public Property Country() As String
Get
Return _country
End Get
Set(ByVal value As String)
_country = value
End Set
End Property

Public Property TaxId() As String
Get
Return _taxId
End Get
Set(ByVal value As String)
_taxId = value
End Set
End Property
End Class
