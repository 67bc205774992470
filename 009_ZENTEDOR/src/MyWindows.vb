' Reads the primary monitor's full bounds and its working area through shared integer getters, and
' centres a form inside that working area. Each getter queries Screen.PrimaryScreen on every call,
' so nothing is cached and other monitors are never consulted.
Imports Universal4

Public Class MyWindows
    Public Class Bildschirm
        Public Shared Function Top() As Integer
            Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Top
        End Function
        Public Shared Function Height() As Integer
            Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        End Function
        Public Shared Function Bottom() As Integer
            Bottom = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Bottom
        End Function

        Public Shared Function Left() As Integer
            Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Left
        End Function
        Public Shared Function Width() As Integer
            Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        End Function
        Public Shared Function Right() As Integer
            Right = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right
        End Function
        ''' <summary>
        ''' WorkingArea is the screen area left after taskbars and docked toolbars, so its Top and
        ''' Left can be non-zero.
        ''' </summary>
        Public Class Arbeitsbereich
            Public Shared Function Top() As Integer
                Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Top
            End Function
            Public Shared Function Height() As Integer
                Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
            End Function
            Public Shared Function Bottom() As Integer
                Bottom = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Bottom
            End Function

            Public Shared Function Left() As Integer
                Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Left
            End Function
            Public Shared Function Width() As Integer
                Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
            End Function
            Public Shared Function Right() As Integer
                Right = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right
            End Function

            ''' <summary>
            ''' Hides the form while moving it, then always leaves it visible, even if it was hidden
            ''' before the call.
            ''' </summary>
            Public Shared Sub SetWindowToCenterScreen(ByRef Form As System.Windows.Forms.Form)
                Try
                    Form.Visible = False
                    ' "/" yields a Double and CInt rounds half to even: a working-area height of
                    ' 1040 and a form height of 401 give 319.5, which becomes 320.
                    Form.Top = CInt(Arbeitsbereich.Top + ((Arbeitsbereich.Height - Form.Height) / 2))
                    Form.Left = CInt(Arbeitsbereich.Left + ((Arbeitsbereich.Width - Form.Width) / 2))
                    Form.Visible = True
                Catch ex As Exception
                    Form.Close()
                    FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
                End Try
            End Sub

        End Class
    End Class
End Class
