' Pairs a QVSubjectCodes value with a display text so the two can be passed or listed together;
' both are set once in the constructor and exposed read-only.
Option Explicit On

Imports UPSShippingTool._PQVEmailNotificationContainer
Imports UPSShippingTool

''' <summary>
''' Klasse zur Aufnahme einer "SubjectCode" mit "SubjectCode" und Beschreibung
''' </summary>
Public Class SubjectCodeWrapper
    Private _subjectCode As QVSubjectCodes
    Private _description As String

    Public Sub New(ByVal SubjectCode As QVSubjectCodes, ByVal Description As String)
        _subjectCode = SubjectCode
        _description = Description
    End Sub

    Public ReadOnly Property SubjectCode() As QVSubjectCodes
        Get
            Return _subjectCode
        End Get
    End Property

    ''' <summary>
    ''' Returns the text given to the constructor unchanged.
    ''' </summary>
    Public ReadOnly Property Descritpion() As String
        Get
            Return _description
        End Get
    End Property
End Class
