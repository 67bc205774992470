' Prints one label image as a page. The constructor subscribes PrintImage to the PrintPage event,
' and the page draws the stored image at a fixed 672 by 392 size.
Option Explicit On
Option Strict Off

Imports System.Drawing.Printing
Imports System.Drawing

Public Class UPSLabelDocument
    Inherits PrintDocument

    Dim _specprin As Boolean
    Dim _image As Image

    Public Sub New(ByVal LabelImage As Image, Optional ByVal specialprinter As Boolean = False)
        _image = LabelImage
        _specprin = specialprinter
        AddHandler PrintPage, AddressOf PrintImage
    End Sub

    Private Sub PrintImage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            ' By default the label starts at the top-left corner of the margins; with
            ' specialprinter set it starts at the page origin and ignores margins. HasMorePages is
            ' never set, so printing ends after this page.
            If (_specprin = False) Then
                e.Graphics.DrawImage(_image, e.MarginBounds.Left, e.MarginBounds.Top, 672, 392)

            Else
                e.Graphics.DrawImage(_image, 0, 0, 672, 392)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
