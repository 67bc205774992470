' Stand-in für die Text-Editoren aus DevExpress.XtraEditors (DevExpress WinForms, kommerziell,
' hier nicht erhältlich): TextEdit ist eine TextBox mit EditValue; MemoEdit, DateEdit, TimeEdit
' und SpinEdit leiten davon ab und lesen ihren Wert (Date, Decimal) aus dem Text.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace Global.DevExpress.XtraEditors

    ''' <summary>
    ''' TextBox, deren Wert EditValue mit dem Text Schritt hält: Tippen setzt EditValue je Anschlag,
    ''' EditValue aus Code oder Bindung setzt den Text; beide Wege melden EditValueChanging und
    ''' EditValueChanged (die Bindung an "EditValue" hört auf EditValueChanged).
    ''' </summary>
    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _editValue As Object

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            _properties = NeueProperties()
            AddHandler _properties.Geändert, AddressOf PropertiesÜbernehmen
            PropertiesÜbernehmen(_properties, EventArgs.Empty)
        End Sub

        Protected Overridable Function NeueProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        Protected Overridable Sub PropertiesÜbernehmen(ByVal sender As Object, ByVal e As EventArgs)
            MaxLength = If(_properties.MaxLength > 0, _properties.MaxLength, Integer.MaxValue)
            CharacterCasing = _properties.CharacterCasing
            PasswordChar = _properties.PasswordChar
            [ReadOnly] = _properties.ReadOnly
        End Sub

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                WertSetzen(value, False)
            End Set
        End Property

        ''' <summary>
        ''' Der Wert zum Text; ein Text, der keinen Wert ergibt, lässt den bisherigen stehen.
        ''' </summary>
        Protected Overridable Function WertAusText(ByVal text As String) As Object
            If _properties.Mask.MaskType = MaskType.Numeric Then
                Dim d As Decimal
                If text.Trim = "" Then Return 0D
                If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
                Return _editValue
            End If
            Return text
        End Function

        Protected Overridable Function TextAusWert(ByVal wert As Object) As String
            If wert Is Nothing OrElse IsDBNull(wert) Then Return ""
            If _properties.Mask.MaskType = MaskType.Numeric AndAlso TypeOf wert Is IFormattable Then
                Return DirectCast(wert, IFormattable).ToString(_properties.Mask.EditMask, CultureInfo.CurrentCulture)
            End If
            Return wert.ToString
        End Function

        Private Sub WertSetzen(ByVal wert As Object, ByVal getippt As Boolean)
            ' Nothing und DBNull sind beide "kein Wert": kein Wechsel, den eine Bindung zurückschreiben müsste
            If Object.Equals(wert, _editValue) OrElse ((wert Is Nothing OrElse IsDBNull(wert)) AndAlso (_editValue Is Nothing OrElse IsDBNull(_editValue))) Then Return
            Dim e As New ChangingEventArgs(_editValue, wert)
            RaiseEvent EditValueChanging(Me, e)
            If Not e.Cancel Then _editValue = wert
            If e.Cancel OrElse Not getippt Then Text = TextAusWert(_editValue)
            If Not e.Cancel Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Text <> TextAusWert(_editValue) Then WertSetzen(WertAusText(Text), True)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            ' Beim Verlassen zeigt der Text den Wert in seiner Form (z. B. ein vollständiges Datum).
            Text = TextAusWert(_editValue)
            MyBase.OnLeave(e)
        End Sub

        ''' <summary>
        ''' Gibt ein Zeichen ein, als wäre es getippt: erst KeyPress, dann an der Schreibmarke.
        ''' </summary>
        Public Overridable Sub SendKey(ByVal message As Object, ByVal e As KeyPressEventArgs)
            OnKeyPress(e)
            If e.Handled OrElse [ReadOnly] OrElse Char.IsControl(e.KeyChar) Then Return
            If TextLength - SelectionLength >= MaxLength Then Return
            Select Case CharacterCasing
                Case CharacterCasing.Upper : SelectedText = Char.ToUpper(e.KeyChar)
                Case CharacterCasing.Lower : SelectedText = Char.ToLower(e.KeyChar)
                Case Else : SelectedText = e.KeyChar
            End Select
        End Sub
    End Class

    ''' <summary>
    ''' Mehrzeilige TextEdit; Properties.AcceptsReturn entscheidet, ob Enter eine Zeile einfügt.
    ''' </summary>
    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
        End Sub

        Protected Overrides Function NeueProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property

        Protected Overrides Sub PropertiesÜbernehmen(ByVal sender As Object, ByVal e As EventArgs)
            MyBase.PropertiesÜbernehmen(sender, e)
            AcceptsReturn = Properties.AcceptsReturn
        End Sub
    End Class

    ''' <summary>
    ''' TextEdit für ein Datum: EditValue ist ein Date oder Nothing (leerer Text).
    ''' </summary>
    Public Class DateEdit
        Inherits TextEdit

        Protected Overrides Function NeueProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Protected Overrides Function WertAusText(ByVal text As String) As Object
            Dim d As Date
            If text.Trim = "" Then Return Nothing
            If Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d.Date
            Return EditValue
        End Function

        Protected Overrides Function TextAusWert(ByVal wert As Object) As String
            If TypeOf wert Is Date Then Return CDate(wert).ToString("d", CultureInfo.CurrentCulture)
            Return MyBase.TextAusWert(wert)
        End Function
    End Class

    ''' <summary>
    ''' TextEdit für eine Uhrzeit: EditValue ist ein Date; getippt wird die Zeit, der Tag bleibt.
    ''' Das Anzeigeformat ist Properties.Mask.EditMask ("t" = kurze Zeit).
    ''' </summary>
    Public Class TimeEdit
        Inherits TextEdit

        Protected Overrides Function NeueProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTimeEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemTimeEdit)
            End Get
        End Property

        Protected Overrides Function WertAusText(ByVal text As String) As Object
            Dim d As Date
            If Not Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, d) Then Return EditValue
            Dim tag As Date = If(TypeOf EditValue Is Date, CDate(EditValue).Date, Date.Today)
            Return tag.Add(d.TimeOfDay)
        End Function

        Protected Overrides Function TextAusWert(ByVal wert As Object) As String
            If TypeOf wert Is Date Then Return CDate(wert).ToString(If(Properties.Mask.EditMask = "", "t", Properties.Mask.EditMask), CultureInfo.CurrentCulture)
            Return MyBase.TextAusWert(wert)
        End Function
    End Class

    ''' <summary>
    ''' TextEdit für eine Zahl: EditValue ist ein Decimal; Pfeil auf/ab ändert um Increment,
    ''' ohne IsFloatValue nur ganze Zahlen.
    ''' </summary>
    Public Class SpinEdit
        Inherits TextEdit

        Protected Overrides Function NeueProperties() As RepositoryItemTextEdit
            Return New RepositoryItemSpinEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        Protected Overrides Function WertAusText(ByVal text As String) As Object
            Dim d As Decimal
            If Not Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return EditValue
            Return If(Properties.IsFloatValue, d, Decimal.Truncate(d))
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode <> Keys.Up AndAlso e.KeyCode <> Keys.Down Then Return
            Dim d As Decimal = If(EditValue Is Nothing, 0D, CDec(EditValue))
            EditValue = If(e.KeyCode = Keys.Up, d + Properties.Increment, d - Properties.Increment)
            e.Handled = True
        End Sub
    End Class

End Namespace
