''' <summary>
''' Dialog for choosing an Access or SQL Server connection and entering its details. The radio
''' buttons decide which inputs are enabled. Disabling a text box clears it, and that text change
''' re-checks whether the authentication check box may stay enabled; disabling the check box
''' unchecks it, which disables the user and password boxes. Enter moves focus to the next enabled
''' input in a fixed order, and Escape cancels. The connect button calls Datenbank.Verbinden.MsSql
''' with or without credentials and sets OK only when that call returns True.
''' </summary>
Class frmDatenbank

    Private Sub rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMsAccess.CheckedChanged, rbMsSql.CheckedChanged
        ' Everything is disabled first so that only the checked option's controls end up enabled;
        ' each disable also clears that box through te_EnabledChanged.
        teServer.Enabled = False
        teDatenbank.Enabled = False
        ceUseAuthentication.Enabled = False
        teBenutzer.Enabled = False
        teKennwort.Enabled = False
        ' Access enables only the database box, so the server box stays disabled and empty and
        ' te_TextChanged keeps authentication unavailable.
        If rbMsAccess.Checked = True Then
            teDatenbank.Enabled = True
        End If
        If rbMsSql.Checked = True Then
            teServer.Enabled = True
            teDatenbank.Enabled = True
        End If
    End Sub

    Private Sub te_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teServer.EnabledChanged, teKennwort.EnabledChanged, teDatenbank.EnabledChanged, teBenutzer.EnabledChanged
        ' Clearing a non-empty box raises TextChanged, so te_TextChanged re-evaluates the
        ' authentication check box after the disable.
        If CType(sender, TextBox).Enabled = False Then CType(sender, TextBox).Text = ""
    End Sub

    Private Sub ce_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceUseAuthentication.EnabledChanged
        ' Unchecking raises CheckedChanged, which disables the user and password boxes and,
        ' through te_EnabledChanged, clears them.
        If ceUseAuthentication.Enabled = False Then ceUseAuthentication.Checked = False
    End Sub

    Private Sub te_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teServer.TextChanged, teKennwort.TextChanged, teDatenbank.TextChanged, teBenutzer.TextChanged
        ' Authentication is offered only when server and database are both enabled and non-empty;
        ' for example, server "S" with an empty database keeps it disabled.
        If teServer.Enabled = True AndAlso teServer.Text.Length > 0 AndAlso teDatenbank.Enabled = True AndAlso teDatenbank.Text.Length > 0 Then
            ceUseAuthentication.Enabled = True
        Else
            ceUseAuthentication.Enabled = False
        End If
        ' The connect button is enabled on every text change, whatever the fields contain.
        btnVerbinden.Enabled = True
    End Sub

    Private Sub ceUseAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceUseAuthentication.CheckedChanged
        ' The credential boxes follow the check box, so unchecking it also clears them.
        teBenutzer.Enabled = ceUseAuthentication.Checked
        teKennwort.Enabled = ceUseAuthentication.Checked
    End Sub

    Private Sub frmDatenbank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then DialogResult = DialogResult.Cancel
    End Sub

    Private Sub te_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles teServer.KeyDown, teKennwort.KeyDown, teDatenbank.KeyDown, teBenutzer.KeyDown, ceUseAuthentication.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The sender is identified by comparing its hash code with each control's. Each case
            ' focuses the first enabled control after it in the order server, database,
            ' authentication, user, password, connect, and falls back to the cancel button.
            Select Case CType(sender, Control).GetHashCode
                Case teServer.GetHashCode
                    If teDatenbank.Enabled Then
                        teDatenbank.Focus()
                    ElseIf ceUseAuthentication.Enabled Then
                        ceUseAuthentication.Focus()
                    ElseIf teBenutzer.Enabled Then
                        teBenutzer.Focus()
                    ElseIf teKennwort.Enabled Then
                        teKennwort.Focus()
                    ElseIf btnVerbinden.Enabled Then
                        btnVerbinden.Focus()
                    Else
                        btnAbbrechen.Focus()
                    End If
                Case teDatenbank.GetHashCode
                    If ceUseAuthentication.Enabled Then
                        ceUseAuthentication.Focus()
                    ElseIf teBenutzer.Enabled Then
                        teBenutzer.Focus()
                    ElseIf teKennwort.Enabled Then
                        teKennwort.Focus()
                    ElseIf btnVerbinden.Enabled Then
                        btnVerbinden.Focus()
                    Else
                        btnAbbrechen.Focus()
                    End If
                Case ceUseAuthentication.GetHashCode
                    If teBenutzer.Enabled Then
                        teBenutzer.Focus()
                    ElseIf teKennwort.Enabled Then
                        teKennwort.Focus()
                    ElseIf btnVerbinden.Enabled Then
                        btnVerbinden.Focus()
                    Else
                        btnAbbrechen.Focus()
                    End If
                Case teBenutzer.GetHashCode
                    If teKennwort.Enabled Then
                        teKennwort.Focus()
                    ElseIf btnVerbinden.Enabled Then
                        btnVerbinden.Focus()
                    Else
                        btnAbbrechen.Focus()
                    End If
                Case teKennwort.GetHashCode
                    If btnVerbinden.Enabled Then
                        btnVerbinden.Focus()
                    Else
                        btnAbbrechen.Focus()
                    End If
            End Select
        End If
    End Sub

    Private Sub btnVerbinden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerbinden.Click
        If rbMsAccess.Checked = True Then
        ElseIf rbMsSql.Checked = True Then
            ' With authentication checked, user and password are passed as well. If the call
            ' returns False, DialogResult is not set and the dialog stays open.
            If ceUseAuthentication.Checked = True Then
                If Datenbank.Verbinden.MsSql(teServer.Text, teDatenbank.Text, teBenutzer.Text, teKennwort.Text) = True Then
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                End If
            Else
                If Datenbank.Verbinden.MsSql(teServer.Text, teDatenbank.Text) = True Then
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                End If
            End If
        Else
            ' If neither option is checked, the dialog is cancelled.
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

End Class
