' Finds the top-level window whose title starts with "WWSBAU" and contains the standard user's
' name, brings it to the front and posts a left double-click to it. bringWWSToTop hands
' EnumWindowProc to EnumWindows as the callback, which reads each window title through ANSI user32
' calls and stops the enumeration at the first match. The file also defines the event arguments
' that carry a chosen user ID, and a structure pairing a tax rate with its key date.
Imports System
Imports System.Runtime.InteropServices
Public Class Wws


#Region "Bite"
    Private Const WM_LBUTTONDBLCLK As Integer = &H203
    Private Const MK_LBUTTON As Integer = &H1
    Private Delegate Function EnumWindowProcDelegate _
       (ByVal hwnd As Integer, ByVal lParam As Integer) As Boolean

    <DllImport("user32", EntryPoint:="EnumWindows", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function EnumWindows _
       (ByVal lpEnumFunction As EnumWindowProcDelegate, ByVal lParam As Integer) As Boolean
    End Function

    <DllImport("user32", EntryPoint:="GetWindowTextA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function GetWindowText _
       (ByVal hwnd As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpString As String, ByVal cch As Integer) As Integer
    End Function

    <DllImport("user32", EntryPoint:="GetWindowTextLengthA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function GetWindowTextLength _
       (ByVal hwnd As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="BringWindowToTop", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BringWindowToTop _
       (ByVal hwnd As Integer) As Integer
    End Function

    <DllImport("user32", EntryPoint:="PostMessageA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function PostMessage _
       (ByVal hwnd As Integer, _
        ByVal wMsg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Private so no instances are created; callers use the shared members only.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Shared Sub bringWWSToTop()
        EnumWindows(AddressOf EnumWindowProc, 0)
    End Sub
    Private Shared Function EnumWindowProc _
       (ByVal hwnd As Integer, ByVal lParam As Integer) As Boolean
        Dim length As Integer
        Dim title As String = Nothing

        length = 0
        length = GetWindowTextLength(hwnd)
        ' Windows with an empty title are skipped and the enumeration goes on.
        If length <> 0 Then
            ' The string is pre-filled to the title length because VBByRefStr lets the API write
            ' into it; passing length + 1 leaves room for the terminating null so the full title
            ' fits.
            title = Space(length)
            GetWindowText(hwnd, title, length + 1)
            If (title.StartsWith("WWSBAU", StringComparison.InvariantCultureIgnoreCase) AndAlso _
                title.IndexOf(UserData.StandardUser.UserName, StringComparison.InvariantCultureIgnoreCase) <> -1) Then
                BringWindowToTop(hwnd)
                ' PostMessage queues the double-click without waiting; MK_LBUTTON marks the left
                ' button as down and lParam 0 puts the click at client point (0,0).
                PostMessage(hwnd, WM_LBUTTONDBLCLK, MK_LBUTTON, 0)

                ' False ends EnumWindows, so only the first matching window is raised and clicked.
                Return False
            End If
        End If

        Return True
    End Function

#End Region

End Class

Public Class WWSUserSearchResultEventArgs
    Inherits System.EventArgs

    ''' <summary>
    ''' User ID passed to UserSelected handlers.
    ''' </summary>
    Private _UserID As Integer = 0

    Public Sub New(ByVal UserID As Integer)
        _UserID = UserID
    End Sub

    Public ReadOnly Property UserID() As Integer
        Get
            Return _UserID
        End Get
    End Property
End Class

Public Structure TaxType
    Public Rate As Double
    Public KeyDate As Date
End Structure
