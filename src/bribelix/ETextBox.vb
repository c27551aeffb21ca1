' A TextBox that, when UseOnlyNumbers is on, swallows every printable keypress and inserts only
' what CalculateKeys allows: digits (or just 0 and 1 with UseBinary), plus comma, point, colon,
' minus or hex letters when their flags are set. Hex letters are inserted as upper case. The flags
' are independent switches read on each keypress, so they can be changed at any time.
Option Explicit On
Option Compare Binary

Namespace bribelix
<System.Drawing.ToolboxBitmap(GetType(System.Windows.Forms.TextBox))> _
Public Class ETextBox
    Inherits System.Windows.Forms.TextBox
    ''' <summary>
    ''' All flags default to False, so setting only UseOnlyNumbers lets through just the digits 0 to
    ''' 9.
    ''' </summary>
    Private _UseOnlyNumbers As Boolean = False
    Private _UseKomma As Boolean = False
    Private _UsePoint As Boolean = False
    Private _UseDblPoint As Boolean = False
    Private _UseMinus As Boolean = False
    Private _UseHex As Boolean = False
    Private _UseBinary As Boolean = False
    '----------------------------------------------------------------------------
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If UseOnlyNumbers Then
            ' Control characters such as Backspace bypass the filter, as does any key once the
            ' text, less the selection it would replace, has reached MaxLength; those go to the
            ' base class unfiltered.
            If Not Char.IsControl(e.KeyChar) AndAlso Me.TextLength - Me.SelectionLength < Me.MaxLength Then
                ' Suppresses the typed character in every case, so only the SelectedText
                ' assignment below can insert text, replacing any selection at the caret.
                e.Handled = True
                Dim keyCode As Integer = CalculateKeys(AscW(e.KeyChar))
                If keyCode <> 0 Then
                    Me.SelectedText = ChrW(keyCode)
                End If
            End If
        End If
        ' Still called so KeyPress handlers run, though for filtered keys they see Handled already
        ' set.
        MyBase.OnKeyPress(e)
    End Sub
    '----------------------------------------------------------------------------
    Public Property UseOnlyNumbers() As Boolean
        Get
            Return _UseOnlyNumbers
        End Get
        Set(ByVal Value As Boolean)
            _UseOnlyNumbers = Value
        End Set
    End Property
    Public Property UseKomma() As Boolean
        Get
            Return _UseKomma
        End Get
        Set(ByVal Value As Boolean)
            _UseKomma = Value
        End Set
    End Property
    Public Property UsePoint() As Boolean
        Get
            Return _UsePoint
        End Get
        Set(ByVal Value As Boolean)
            _UsePoint = Value
        End Set
    End Property
    Public Property UseDblPoint() As Boolean
        Get
            Return _UseDblPoint
        End Get
        Set(ByVal Value As Boolean)
            _UseDblPoint = Value
        End Set
    End Property
    Public Property UseMinus() As Boolean
        Get
            Return _UseMinus
        End Get
        Set(ByVal Value As Boolean)
            _UseMinus = Value
        End Set
    End Property
    Public Property UseHex() As Boolean
        Get
            Return _UseHex
        End Get
        Set(ByVal Value As Boolean)
            _UseHex = Value
        End Set
    End Property
    Public Property UseBinary() As Boolean
        Get
            Return _UseBinary
        End Get
        Set(ByVal Value As Boolean)
            _UseBinary = Value
        End Set
    End Property
    '----------------------------------------------------------------------------
    Private Function CalculateKeys(ByVal KeyAscii As Integer) As Integer
        ' Returns the character code to insert, or 0 to reject. Digits are tested first, and
        ' UseBinary narrows them to 0 and 1, so '7' (55) returns 0 in binary mode.
        If KeyAscii >= 48 AndAlso KeyAscii <= 57 Then
            If Not UseBinary OrElse (KeyAscii >= 48 AndAlso KeyAscii <= 49) Then
                Return KeyAscii
            Else
                Return 0
            End If
            '------------------------------------------------------------------------
        ElseIf UseKomma AndAlso KeyAscii = 44 Then
            '   check komma
            Return KeyAscii
            '------------------------------------------------------------------------
        ElseIf UsePoint AndAlso KeyAscii = 46 Then
            '   check ip/time etc
            Return KeyAscii
            '------------------------------------------------------------------------
        ElseIf UseDblPoint AndAlso KeyAscii = 58 Then
            '   check ip/time etc
            Return KeyAscii
            '------------------------------------------------------------------------
        ElseIf UseMinus AndAlso KeyAscii = 45 Then
            '   check minus
            Return KeyAscii
            '------------------------------------------------------------------------
        ElseIf (UseHex AndAlso KeyAscii >= 65 AndAlso KeyAscii <= 70) OrElse (UseHex AndAlso KeyAscii >= 97 AndAlso KeyAscii <= 102) Then
            '   check hex - accept abcdef and ABCDEF
            If KeyAscii >= 97 AndAlso KeyAscii <= 102 Then KeyAscii = KeyAscii - 32 'make upperCase
            ' With UseHex, 'c' (99) becomes 67, the code of 'C'.
            Return KeyAscii
            '------------------------------------------------------------------------
        Else
            Return 0
        End If
    End Function
End Class
End Namespace
