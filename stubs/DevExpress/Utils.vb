' Stand-in für DevExpress.Utils (DevExpress WinForms, kommerziell, hier nicht erhältlich):
' Bildersammlung samt Ressourcenform, Erscheinungsbild- und Formatangaben, Layout-Optionen.
' Das Erscheinungsbild wird nur gespeichert.
Imports System.ComponentModel

Namespace Global.DevExpress.Utils

    ''' <summary>
    ''' Bildersammlung (Symbole, Schaltflächenbilder) auf einer ImageList.
    ''' </summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _liste As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' Unlike DevExpress, whose ImageCollection keeps its own Images list, this stub returns
        ''' the WinForms ImageList's collection. As a result, every added image is scaled to
        ''' ImageSize and stored at 32-bit depth, and ImageSize accepts only sides from 1 to 256
        ''' pixels.
        ''' </summary>
        Public ReadOnly Property Images As ImageList.ImageCollection
            Get
                Return _liste.Images
            End Get
        End Property

        Public Property ImageSize As Size
            Get
                Return _liste.ImageSize
            End Get
            Set(ByVal value As Size)
                _liste.ImageSize = value
            End Set
        End Property

        ''' <summary>
        ''' Die Bilder aus den Ressourcen des Formulars; Nothing lässt die Sammlung leer.
        ''' </summary>
        Public WriteOnly Property ImageStream As ImageCollectionStreamer
            Set(ByVal value As ImageCollectionStreamer)
                Images.Clear()
                If value IsNot Nothing AndAlso value.Bilder IsNot Nothing Then Images.AddRange(value.Bilder)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _liste.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Die Bilder einer ImageCollection, wie sie in einer .resx stehen (binär serialisiert).
    ''' </summary>
    <Serializable()>
    Public Class ImageCollectionStreamer
        Friend ReadOnly Bilder As Image()

        Public Sub New(ByVal bilder As Image())
            Me.Bilder = bilder
        End Sub
    End Class

    Public Class OptionsLayoutBase
        Public Shared ReadOnly FullLayout As New OptionsLayoutBase
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class AppearanceObjectEx
        Inherits AppearanceObject
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
    End Enum

End Namespace
