' Holds a country entry whose identity is its code alone. Equals, the = and <> operators and the
' hash code all compare only the code, so two instances with the same code but different
' descriptions count as equal and share a hash bucket. ToString yields the description for
' display. The nested sorter orders countries by description under the current culture.
Option Explicit On

Public Class Country
    Protected _code As String
    Protected _description As String
    Protected _postalCodeRequired As Boolean

#Region ""

    ''' <summary>
    ''' Friend, so instances can only be built inside this assembly; the fields are never changed
    ''' afterwards.
    ''' </summary>
    Friend Sub New(ByVal Code As String, ByVal Description As String, ByVal PostalCodeRequired As Boolean)
        _code = Code
        _description = Description
        _postalCodeRequired = PostalCodeRequired
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    Public ReadOnly Property PostalCodeRequired() As Boolean
        Get
            Return _postalCodeRequired
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Hashes the code only, which matches Equals; a Nothing code would throw here.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return _code.GetHashCode()
    End Function

    Public Overrides Function ToString() As String
        Return _description
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If ReferenceEquals(Me, obj) Then Return True
        ' A non-Country argument becomes Nothing through TryCast and so compares False.
        Return Equals(TryCast(obj, Country))
    End Function

    Public Overloads Function Equals(ByVal obj As Country) As Boolean
        If obj Is Nothing Then Return False
        Return _code = obj._code
    End Function

    Public Shared Operator =(ByVal Value1 As Country, ByVal Value2 As Country) As Boolean
        ' Two Nothing operands are equal. Nothing against an instance is not equal, whichever side
        ' it is on, because Equals returns False for a Nothing argument.
        If Value1 Is Nothing AndAlso Value2 Is Nothing Then Return True
        If Value1 Is Nothing Then Return False
        Return Value1.Equals(Value2)
    End Operator

    Public Shared Operator <>(ByVal Value1 As Country, ByVal Value2 As Country) As Boolean
        Return Not (Value1 = Value2)
    End Operator

#End Region

#Region "Comparers"

    Public Class DescriptionSorter
        Implements IComparer

        Private comparer As StringComparer

        Public Sub New()
            comparer = StringComparer.CurrentCulture
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements System.Collections.IComparer.Compare
            ' Both arguments are cast directly, so anything other than a Country throws
            ' InvalidCastException.
            Return comparer.Compare(DirectCast(x, Country).Description, DirectCast(y, Country).Description)
        End Function
    End Class

#End Region

#Region "Sorters"

    Public Shared ReadOnly Property DescriptionComparer() As DescriptionSorter
        Get
            ' Returns a new sorter on each call.
            Return New DescriptionSorter
        End Get
    End Property

#End Region

End Class
