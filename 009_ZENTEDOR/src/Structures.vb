' Lizenzdatei holds one license record, and its shared methods store it as an XML file and load it
' back with XmlSerializer. Both methods check the path in the same order: the file must exist, the
' path must be longer than three characters, and it must end in .xml in any letter case. Each
' failed check maps to its own ReturnValues code. Exceptions thrown during the actual write or
' read are logged and reported as SerializationFailed or DeserializationFailed. Serialize
' therefore only writes over a file that already exists.
Option Explicit On
Option Strict On
Option Infer Off

Imports System
Imports System.IO
Imports System.Windows.Forms

Imports Universal4.FileIO

Public Class Structures

    ''' <summary>
    ''' Fields declared with Dim inside a Structure are public, which is what XmlSerializer needs in
    ''' order to write and read them.
    ''' </summary>
    <Serializable()> _
    Structure Lizenzdatei
        ''' <summary>
        ''' Lizenz-ID.
        ''' </summary>
        Dim ID As Integer
        ''' <summary>
        ''' Anzeigename.
        ''' </summary>
        Dim Bezeichnung As String
        ''' <summary>
        ''' Version der Software.
        ''' </summary>
        Dim Version As String
        ''' <summary>
        ''' Einzelplatz- oder Mehrplatzlizenz.
        ''' </summary>
        Dim Typ As String
        ''' <summary>
        ''' Anzahl der Nutzer.
        ''' </summary>
        Dim Anzahl As String
        ''' <summary>
        ''' Gültig bis zu welchem Datum.
        ''' </summary>
        Dim Datum As Date
        ''' <summary>
        ''' Lizenzcode.
        ''' </summary>
        Dim Code As String

#Region "Serialize & Deserialize"

        ''' <summary>
        ''' These codes are stored as Byte values, and both methods return them. UnknownError (0) is
        ''' returned only after the outer Catch has logged an exception.
        ''' </summary>
        Enum ReturnValues As Byte
            UnknownError = 0
            SerializationOk = 1
            SerializationFailed = 2
            DeserializationOk = 3
            DeserializationFailed = 4
            NoXmlFile = 5
            InvalidFilename = 6
            FileNotFound = 7
        End Enum

        Public Shared Function Serialize(ByRef Struct As Lizenzdatei, Pfad As String) As ReturnValues
            ' This overload writes the file with UTF-7 encoding.
            Return Serialize(Struct, Pfad, Text.Encoding.UTF7)
        End Function

        ''' <summary>
        ''' Schreibt die Daten der Struktur in eine XML-Datei.
        ''' </summary>
        ''' <param name="Struct">Variabel, welche die Daten enthält die geschrieben werden sollen.</param>
        ''' <param name="Pfad">Zielpfad.</param>
        Public Shared Function Serialize(ByRef Struct As Lizenzdatei, Pfad As String, Encoding As System.Text.Encoding) As ReturnValues
            Try
                ' Because the existence check runs first, a missing file reports FileNotFound even
                ' when its name lacks .xml. A Nothing path also ends here, since File.Exists
                ' returns False for it.
                If File.Exists(Pfad) Then
                    If Pfad.Length > 3 Then
                        ' ToUpper makes the extension test case-insensitive, so a file named
                        ' Lizenz.Xml passes.
                        If Pfad.ToUpper.EndsWith(".XML") Then
                            Try
                                Dim TextWriter As New Xml.XmlTextWriter(Pfad, Encoding)
                                Dim Serializer As New Xml.Serialization.XmlSerializer(Struct.GetType)

                                Serializer.Serialize(TextWriter, Struct)
                                ' Close flushes the XML to disk before success is reported.
                                TextWriter.Close()

                                Return ReturnValues.SerializationOk
                            Catch ex As Exception
                                WriteErrorLog(ex)
                                Return ReturnValues.SerializationFailed
                            End Try
                        Else
                            Return ReturnValues.NoXmlFile
                        End If
                    Else
                        Return ReturnValues.InvalidFilename
                    End If
                Else
                    Return ReturnValues.FileNotFound
                End If

            Catch ex As Exception
                WriteErrorLog(ex)
            End Try

            Return ReturnValues.UnknownError
        End Function

        ''' <summary>
        ''' Liest die Daten von einer XML-Datei und speichert sie in der Struktur.
        ''' </summary>
        ''' <param name="Struct">Variabel, in der die Daten gespeichert werden sollen.</param>
        ''' <param name="Pfad">Quellpfad.</param>
        Public Shared Function Deserialize(ByRef Struct As Lizenzdatei, Pfad As String) As ReturnValues
            Try
                If File.Exists(Pfad) Then
                    If Pfad.Length > 3 Then
                        If Pfad.ToUpper.EndsWith(".XML") Then
                            Try
                                Dim TextReader As New Xml.XmlTextReader(Pfad)
                                ' With no resolver, the reader does not fetch external resources,
                                ' such as DTDs, that the file references.
                                TextReader.XmlResolver = Nothing
                                Dim Serializer As New Xml.Serialization.XmlSerializer(Struct.GetType)

                                ' The result is unboxed into the caller's variable through ByRef.
                                ' If deserialization throws, Struct keeps the value it had before
                                ' the call.
                                Struct = CType(Serializer.Deserialize(TextReader), Structures.Lizenzdatei)
                                TextReader.Close()

                                Return ReturnValues.DeserializationOk
                            Catch ex As Exception
                                WriteErrorLog(ex)
                                Return ReturnValues.DeserializationFailed
                            End Try
                        Else
                            Return ReturnValues.NoXmlFile
                        End If
                    Else
                        Return ReturnValues.InvalidFilename
                    End If
                Else
                    Return ReturnValues.FileNotFound
                End If
            Catch ex As Exception
                WriteErrorLog(ex)
            End Try

            Return ReturnValues.UnknownError
        End Function

#End Region 'Ende: Serialize & Deserialize

    End Structure


End Class
