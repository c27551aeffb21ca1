Option Explicit On

Namespace bribelix
''' <summary>
''' Shared helper with no instance state: it turns one key code, as a key event reports it, into a
''' single character string.
''' </summary>
Public Class Keybord
    'Function zum Einlesen der Tastatur und durchsuchen nach Buchstaben und Zahlen.
    Shared Function getStringFromKeybord(ByVal e As System.Windows.Forms.Keys) As String
        ' The whole value is compared, so a key code combined with a modifier flag such as
        ' Keys.Shift matches no case and falls through to Case Else.
        Select Case e
            ' Top-row digit keys and numeric keypad keys give the same digit, e.g. Keys.D7 and
            ' Keys.NumPad7 both return "7".
            Case Keys.D0, Keys.NumPad0 : Return "0"
            Case Keys.D1, Keys.NumPad1 : Return "1"
            Case Keys.D2, Keys.NumPad2 : Return "2"
            Case Keys.D3, Keys.NumPad3 : Return "3"
            Case Keys.D4, Keys.NumPad4 : Return "4"
            Case Keys.D5, Keys.NumPad5 : Return "5"
            Case Keys.D6, Keys.NumPad6 : Return "6"
            Case Keys.D7, Keys.NumPad7 : Return "7"
            Case Keys.D8, Keys.NumPad8 : Return "8"
            Case Keys.D9, Keys.NumPad9 : Return "9"

            ' Letters always come back upper case, since the key code carries no Shift or Caps
            ' Lock state.
            Case Keys.A : Return "A"
            Case Keys.B : Return "B"
            Case Keys.C : Return "C"
            Case Keys.D : Return "D"
            Case Keys.E : Return "E"
            Case Keys.F : Return "F"
            Case Keys.G : Return "G"
            Case Keys.H : Return "H"
            Case Keys.I : Return "I"
            Case Keys.J : Return "J"
            Case Keys.K : Return "K"
            Case Keys.L : Return "L"
            Case Keys.M : Return "M"
            Case Keys.N : Return "N"
            Case Keys.O : Return "O"
            Case Keys.P : Return "P"
            Case Keys.Q : Return "Q"
            Case Keys.R : Return "R"
            Case Keys.S : Return "S"
            Case Keys.T : Return "T"
            Case Keys.U : Return "U"
            Case Keys.V : Return "V"
            Case Keys.W : Return "W"
            Case Keys.X : Return "X"
            Case Keys.Y : Return "Y"
            Case Keys.Z : Return "Z"
            ' Any other key, such as Space, Enter or punctuation, yields String.Empty rather than
            ' Nothing.
            Case Else
                Return String.Empty
        End Select
    End Function
End Class
End Namespace
