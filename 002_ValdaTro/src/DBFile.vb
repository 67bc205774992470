' Stores files as rows in a database table and fetches them back, with the table and column names
' supplied at construction. An upload reads the whole file into memory, gets an MD5 hex string for
' it and inserts name, content type, bytes and checksum through Universal4's Execute helper. A
' checksum lookup hashes a local file the same way and lists the stored rows whose checksum column
' holds that text. A download reads one row by ID, asks the user where to save it, writes the
' bytes and re-hashes the written file against the stored checksum. Each of these steps takes its
' checksum from GetMD5Checksum, so stored and computed values only match when they share its
' uppercase 32-character format.
Imports Universal4.Database

Public Class DBFile
    ''' <summary>
    ''' Holds the configurable table and column names that every query in DBFile is built from.
    ''' </summary>
    Class DBStruct
        Public TableName As String = ""
        Public IDField As String = ""
        Public NameField As String = ""
        Public ContentTypeField As String = ""
        Public DataField As String = ""
        Public ChecksumField As String = ""
        ''' <summary>
        ''' Only the name, content type, data and checksum columns and the table name are required
        ''' here; a field left as Nothing makes Length throw, which the Catch turns into False.
        ''' </summary>
        Public Function AllSet() As Boolean
            Try
                If TableName.Length > 0 AndAlso NameField.Length > 0 AndAlso ContentTypeField.Length > 0 AndAlso DataField.Length > 0 AndAlso ChecksumField.Length > 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
    ''' <summary>
    ''' One row found by CheckChecksum, read through the aliased columns ID, FileName and
    ''' ContentType.
    ''' </summary>
    Class StoredFile
        Public ID As Integer
        Public FileName As String = ""
        Public ContentType As String = ""
    End Class

    Private STR As New DBStruct
    ''' <summary>
    ''' Shared result list: CheckChecksum clears it and returns this same instance, so a list
    ''' returned earlier changes on the next call.
    ''' </summary>
    Private SFS As New List(Of StoredFile)

    ''' <summary>
    ''' Values are stored as given; empty or Nothing names are only detected later by AllSet, which
    ''' makes UploadFile return False.
    ''' </summary>
    Public Sub New(ByVal Table As String, ByVal ID_Field As String, ByVal Name_Field As String, ByVal ContentType_Field As String, ByVal Data_Field As String, ByVal Checksum_Field As String)
        Try
            STR.TableName = Table
            STR.IDField = ID_Field
            STR.NameField = Name_Field
            STR.ContentTypeField = ContentType_Field
            STR.DataField = Data_Field
            STR.ChecksumField = Checksum_Field
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the insert helper ran; every early exit leaves the Try with no
    ''' Return, so the Function's default value False is returned. MD5Checksum is ByRef: a caller
    ''' may pass a precomputed hash, otherwise the computed one is written back.
    ''' </summary>
    Public Function UploadFile(ByRef FilePath As String, ByVal ContentType As String, ByRef ID As Integer, ByRef MD5Checksum As String) As Boolean
        Try
            If Not STR.AllSet Then
                Exit Try
            End If

            Dim Dummy As String = ""
            Dim Dummy_FileName As String = IO.Path.GetFileName(FilePath)

            ' FileStream-Objekt und BinaryReader-Objekt zum Lesen
            Dim dBinaryFileStream As New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read)
            Dim dBinaryReader As New IO.BinaryReader(dBinaryFileStream)
            ' Datei in Byte-Array einlesen
            Dim TextInhalt() As Byte
            Try
                ' The whole file is held in memory; Length is a Long, so a file too large for an
                ' Integer count throws and ends in False.
                TextInhalt = dBinaryReader.ReadBytes(dBinaryFileStream.Length)
            Finally
                dBinaryReader.Close()
                dBinaryFileStream.Close()
            End Try

            ' Checksummen generieren
            If MD5Checksum = "" Then
                ' GetMD5Checksum returns an empty string on any failure, which the next check
                ' turns into a False result.
                MD5Checksum = GetMD5Checksum(FilePath)
            End If
            If MD5Checksum.Length = 0 Then
                Exit Try
            End If

            Dim DBF As New DBFields
            DBF.Add(STR.NameField, Dummy_FileName, DBFieldArray.DatenTyp.Text)
            DBF.Add(STR.ContentTypeField, ContentType, DBFieldArray.DatenTyp.Text)
            DBF.Add(STR.DataField, TextInhalt, DBFieldArray.DatenTyp.Binary)
            DBF.Add(STR.ChecksumField, MD5Checksum, DBFieldArray.DatenTyp.Text)
            ' ID receives whatever value Execute.ExecuteScalarBinary returns for this insert.
            ID = Execute.ExecuteScalarBinary(DBF, STR.TableName, True, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Hashes the file as a stream opened for shared read, then turns each of the 16 hash bytes
    ''' into two uppercase hex digits, giving 32 characters; returns an empty string if the file
    ''' cannot be opened or hashed.
    ''' </summary>
    Public Function GetMD5Checksum(ByRef FilePath As String) As String
        Try
            Dim MD5Check As New Security.Cryptography.MD5CryptoServiceProvider
            Dim Hash_String As String = ""
            Dim tmpStr As String = ""
            Dim FileStr As New System.IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            MD5Check.ComputeHash(FileStr)
            FileStr.Close()
            Dim hash() As Byte
            hash = MD5Check.Hash
            Dim i As Integer
            For i = 0 To hash.Length - 1
                ' Hex drops leading zeros, so a byte of 10 yields "A" and is padded to "0A" to
                ' keep two characters per byte.
                tmpStr = Hex(hash(i))
                If Len(tmpStr) = 1 Then
                    tmpStr = "0" & tmpStr
                End If
                Hash_String += tmpStr
            Next

            Return Hash_String
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing when the file does not exist or an error occurs, and an empty list when no
    ''' stored checksum matches.
    ''' </summary>
    Public Function CheckChecksum(ByRef FilePath As String) As List(Of StoredFile)
        Try
            If Not IO.File.Exists(FilePath) Then
                Return Nothing
            End If

            Dim tSF As New StoredFile
            Dim dt As New DataTable
            Dim SQL As String = ""

            Dim NewChecksum As String = GetMD5Checksum(FilePath)

            SFS.Clear()
            ' The configured columns are aliased so that the rows below can be read by the
            ' literal column names ID, FileName and ContentType.
            SQL = "SELECT " & STR.IDField & " AS ID, " & STR.NameField & " AS FileName, " & STR.ContentTypeField & " AS ContentType FROM " & STR.TableName & " WHERE " & STR.ChecksumField & " = '" & NewChecksum & "'"
            ExecuteSelect.ExecuteSelect(dt, SQL, True)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    tSF = New StoredFile
                    tSF.ID = dr.Item("ID")
                    tSF.FileName = dr.Item("FileName")
                    tSF.ContentType = dr.Item("ContentType")
                    SFS.Add(tSF)
                Next
            End If

            Return SFS
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' ID selects the row; FilePath is only written when the saved file re-hashes to the stored
    ''' checksum. A cancelled dialog, a missing row or a mismatch returns False, and on a mismatch
    ''' the written file stays on disk.
    ''' </summary>
    Public Function DownloadFile(ByVal ID As Integer, ByRef FilePath As String) As Boolean
        Try
            Dim dt As New DataTable
            Dim SQL As String = ""
            Dim NewChecksum As String = ""

            Dim DatenInhalt() As Byte
            Dim dSaveFileDialog As New SaveFileDialog

            ' The columns are added up front so the data column is typed as a byte array before
            ' the select fills the table.
            dt.Columns.Add(STR.DataField, GetType(Byte()))
            dt.Columns.Add(STR.ChecksumField)

            SQL = "SELECT " & STR.DataField & ", " & STR.ChecksumField & ", " & STR.NameField & " FROM " & STR.TableName & " WHERE " & STR.IDField & " = " & ID
            ExecuteSelect.ExecuteSelect(dt, SQL, True)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                dSaveFileDialog.FileName = dt.Rows.Item(0).Item(STR.NameField)
                dSaveFileDialog.Title = "Ort zum Speichern wählen"
                If dSaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    DatenInhalt = dt.Rows.Item(0).Item(STR.DataField)

                    Dim fs As New IO.FileStream(dSaveFileDialog.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim bw As New IO.BinaryWriter(fs)
                    Try
                        bw.Write(DatenInhalt)
                    Finally
                        bw.Close()
                        fs.Close()
                    End Try

                    ' Re-reads the written file from disk, so the check covers both the stored
                    ' bytes and the write itself.
                    NewChecksum = GetMD5Checksum(dSaveFileDialog.FileName)
                    If NewChecksum = NINS(dt.Rows.Item(0).Item(STR.ChecksumField), "", "") Then
                        FilePath = dSaveFileDialog.FileName
                        Return True
                    End If
                End If
            End If

            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
