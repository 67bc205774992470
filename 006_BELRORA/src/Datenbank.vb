' Tests SQL Server connections, records the outcome in shared state, and opens the database dialog
' with fields filled in beforehand. The two public overloads that take server details first reset
' the shared Con state. They then pass Con.MsSql ByRef to the builder overloads, which assemble a
' connection string. The string-based overload then opens and closes the connection as a test.
' Only a successful test marks MsSql as the standard connection. Every failure, including any
' exception, ends as False rather than propagating.
Imports System.Data.SqlClient

Public Class Datenbank

    Public Class Verbinden
        ''' <summary>
        ''' Shared by all calls. StandardConnection stays None until a test succeeds, and MsSql
        ''' keeps the connection from the most recent test.
        ''' </summary>
        Private Shared Con As Connection

        Private Structure Connection
            Dim StandardConnection As Connections
            Dim MsSql As SqlConnection
        End Structure
        Private Enum Connections As Byte
            None = 0
            MsSql = 1
        End Enum

        Public Overloads Shared Function MsSql(ByVal Server As String, ByVal Datenbank As String) As Boolean
            Try
                ' Reset before trying so that a failed attempt does not leave a previous success
                ' marked as the standard connection.
                Con.StandardConnection = Connections.None

                Con.MsSql = New SqlConnection

                ' Con.MsSql is passed ByRef and replaced by the string-based overload, so
                ' afterwards it holds the tested connection, already closed.
                If MsSql(Con.MsSql, Server, Datenbank) Then
                    Con.StandardConnection = Connections.MsSql
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overloads Shared Function MsSql(ByVal Server As String, ByVal Datenbank As String, ByVal Benutzer As String, ByVal Kennwort As String) As Boolean
            Try
                Con.StandardConnection = Connections.None

                Con.MsSql = New SqlConnection

                If MsSql(Con.MsSql, Server, Datenbank, Benutzer, Kennwort) Then
                    Con.StandardConnection = Connections.MsSql
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Uses Windows integrated security. For example, server "srv" and database "db" give a
        ''' string with Data Source=srv, Initial Catalog=db and Integrated Security=True.
        ''' </summary>
        Public Overloads Shared Function MsSql(ByRef Verbindung As SqlConnection, ByVal Server As String, ByVal Datenbank As String) As Boolean
            Try
                Dim SqlB As New SqlConnectionStringBuilder
                SqlB.DataSource = Server
                SqlB.InitialCatalog = Datenbank
                SqlB.IntegratedSecurity = True
                Return MsSql(Verbindung, SqlB.ToString)
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Uses SQL authentication, so user and password go into the connection string and
        ''' integrated security is switched off.
        ''' </summary>
        Public Overloads Shared Function MsSql(ByRef Verbindung As SqlConnection, ByVal Server As String, ByVal Datenbank As String, ByVal Benutzer As String, ByVal Kennwort As String) As Boolean
            Try
                Dim SqlB As New SqlConnectionStringBuilder
                SqlB.DataSource = Server
                SqlB.InitialCatalog = Datenbank
                SqlB.IntegratedSecurity = False
                SqlB.UserID = Benutzer
                SqlB.Password = Kennwort
                Return MsSql(Verbindung, SqlB.ToString)
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Every connect chain ends here. The connection is opened only to prove it works and is
        ''' closed again at once. The caller receives a closed connection carrying the string and
        ''' must reopen it before use. An invalid string or an unreachable server throws inside Open
        ''' and yields False.
        ''' </summary>
        Public Overloads Shared Function MsSql(ByRef Verbindung As SqlConnection, ByRef ConnectionString As String) As Boolean
            Try
                Verbindung = New SqlConnection(ConnectionString)
                Verbindung.Open()

                If Verbindung.State = ConnectionState.Open Then
                    ' Closing happens only after a successful open. If Open throws, the catch
                    ' returns False without reaching this line.
                    Verbindung.Close()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True only when the dialog ends with OK. Any other result, or an exception, gives False.
        ''' Using disposes the form in every case.
        ''' </summary>
        Public Overloads Shared Function ShowDialog() As Boolean
            Try
                Using frm As New frmDatenbank

                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overloads Shared Function ShowDialog(ByVal Datenbank As String) As Boolean
            Try
                Using frm As New frmDatenbank

                    ' Preselects the Access option and puts the given value into the database
                    ' field.
                    frm.rbMsAccess.Checked = True
                    frm.teDatenbank.Text = Datenbank

                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overloads Shared Function ShowDialog(ByVal Server As String, ByVal Datenbank As String, ByVal Benutzer As String) As Boolean
            Try
                Using frm As New frmDatenbank

                    ' Preselects SQL Server with authentication enabled and fills server, database
                    ' and user. The password is not filled in.
                    frm.rbMsSql.Checked = True
                    frm.teServer.Text = Server
                    frm.teDatenbank.Text = Datenbank
                    frm.ceUseAuthentication.Checked = True
                    frm.teBenutzer.Text = Benutzer

                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class
End Class
