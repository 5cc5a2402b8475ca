' Stand-in for the outside input-control library NnsTextBox, which cannot be had here: a plain
' TextBox with the properties the program's designer sets and the checks its dialog relies on.
' The original took the reading for NnsFurigana from the Windows IME, which Mono lacks; here each
' kana typed is raised as its own reading, and emptying the box raises "".
Imports System.ComponentModel
Imports System.Globalization

Public Class NnsTextBox
    Inherits TextBox

    Public Enum USE_MODE
        USE_NUMERIC
        USE_MULTI
        USE_MULTI_ZENKAKU
        USE_HANKAKU_KANA
    End Enum

    Public Enum CHAR_MODE
        EisuSuuji
    End Enum

    Public Property NnsMode As USE_MODE = USE_MODE.USE_MULTI
    Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.EisuSuuji
    ''' <summary>Decimal places a numeric box takes; a point is typed only when this is above 0.</summary>
    Public Property NnsDecimal As Integer = 0
    ''' <summary>The text an empty box takes on leaving.</summary>
    Public Property NnsDefault As String = ""
    ''' <summary>The format a number is written in on leaving; "" leaves it as typed.</summary>
    Public Property NnsFormat As String = ""
    Public Property NnsMaxByte As Integer = Short.MaxValue
    Public Property NnsMaxValue As Decimal = Decimal.MaxValue
    Public Property NnsMinValue As Decimal = 0D
    ''' <summary>Shown when a number is out of range on leaving.</summary>
    Public Property NnsMsg As String = ""
    Public Property NnsNextFocus As Boolean = True
    ''' <summary>When not "", the only characters a numeric box takes.</summary>
    Public Property NnsOnlyChar As String = ""
    Public Property NnsSelAll As Boolean = True
    Public Property NnsExitCheck As Boolean = True
    ''' <summary>True while the box holds a number out of range.</summary>
    Public Property NnsErrValue As Boolean = False
    Public Property Nnsﾏｲﾅｽ As Boolean = False

    Public Event NnsFurigana(ByVal strFurigana As String)

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            If NnsMode = USE_MODE.USE_NUMERIC Then
                e.Handled = Not fncNumericChar(e.KeyChar)
            ElseIf fncKana(e.KeyChar) Then
                RaiseEvent NnsFurigana(e.KeyChar.ToString)
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Private Function fncNumericChar(ByVal chrKey As Char) As Boolean
        If NnsOnlyChar <> "" Then Return NnsOnlyChar.IndexOf(chrKey) >= 0
        Return "0123456789".IndexOf(chrKey) >= 0 OrElse (chrKey = "."c AndAlso 0 < NnsDecimal) _
            OrElse (chrKey = "-"c AndAlso Nnsﾏｲﾅｽ)
    End Function

    ' Hiragana, katakana with the long vowel mark, and half-width katakana.
    Private Function fncKana(ByVal chrKey As Char) As Boolean
        Return (ChrW(&H3041) <= chrKey AndAlso chrKey <= ChrW(&H30FC)) _
            OrElse (ChrW(&HFF66) <= chrKey AndAlso chrKey <= ChrW(&HFF9F))
    End Function

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        If Text = "" Then RaiseEvent NnsFurigana("")
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode = Keys.Enter AndAlso NnsNextFocus Then
            Parent.SelectNextControl(Me, True, True, True, True)
        End If
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        MyBase.OnEnter(e)
        If NnsSelAll Then SelectAll()
    End Sub

    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        If NnsExitCheck Then
            If Text = "" Then Text = NnsDefault
            If NnsMode = USE_MODE.USE_NUMERIC Then
                Dim decValue As Decimal
                NnsErrValue = Text <> "" AndAlso Not (Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, decValue) _
                    AndAlso NnsMinValue <= decValue AndAlso decValue <= NnsMaxValue)
                If NnsErrValue Then
                    MessageBox.Show(NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                ElseIf Text <> "" AndAlso NnsFormat <> "" Then
                    Text = Format(decValue, NnsFormat)
                End If
            Else
                Dim strText As String = Text
                If NnsMode = USE_MODE.USE_MULTI_ZENKAKU Then strText = StrConv(strText, VbStrConv.Wide)
                If NnsMode = USE_MODE.USE_HANKAKU_KANA Then
                    strText = StrConv(StrConv(strText, VbStrConv.Katakana), VbStrConv.Narrow)
                End If
                Dim objSJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
                Do While NnsMaxByte < objSJIS.GetByteCount(strText)
                    strText = strText.Substring(0, strText.Length - 1)
                Loop
                If strText <> Text Then Text = strText
            End If
        End If
        MyBase.OnValidating(e)
    End Sub
End Class
