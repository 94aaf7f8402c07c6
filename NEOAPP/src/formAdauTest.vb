' A test form lets the user type hex byte values and write them to a register on one of two DSPs
' of a connected device. As the user types, the text is upper-cased and turns red when it holds
' anything other than hex digits and the separators space, comma, semicolon, period, colon and
' hyphen. On send, the text is checked, converted to bytes and passed with the chosen DSP number
' and register address to the device. Embedded mode hides the back button and ignores Escape.
Imports NEOAPP.BrandTextHelper

Public Class formAdauTest

    Dim neo As MELDAREL.Device.NEO240EN
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private parentLoc As Point = New Point(0, 0)
    Private embedded_mode As Boolean

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point, Optional ByVal embedded As Boolean = False)
        ' Llamado al diseñador
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone

        BrandTextControl(Me)

        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded

        btnBack.Visible = Not embedded

        Iniciado = True
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        CenterToParent()
        Me.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    Private Sub textValue_TextChanged(sender As Object, e As EventArgs) Handles textValue.TextChanged
        ' Assigning Text moves the caret, so the caret position is saved first and put back
        ' afterwards.
        Dim cursorPosition As Integer = textValue.SelectionStart
        textValue.Text = textValue.Text.ToUpper
        textValue.SelectionStart = cursorPosition

        If IsValidHexadecimalText(textValue.Text) Then
            textValue.ForeColor = Color.Black
        Else
            textValue.ForeColor = Color.Red
        End If
    End Sub

    Private Function IsValidHexadecimalText(text As String) As Boolean
        ' Lowercase digits would fail this check, but TextChanged upper-cases the text first.
        ' Empty text passes.
        Dim validChars As String = "0123456789ABCDEF ,;.:-"
        Dim isValid As Boolean = True
        For Each c As Char In text
            If (validChars.IndexOf(c) < 0) Then
                isValid = False
                Exit For
            End If
        Next
        Return isValid
    End Function

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If textValue.Text.Length <= 0 Or Not IsValidHexadecimalText(textValue.Text) Then Exit Sub

        Dim dspToWrite As Byte
        ' If rbDsp1 is not checked, DSP 2 is used.
        If rbDsp1.Checked Then dspToWrite = 1 Else dspToWrite = 2

        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetWriteAdauRegister(dspToWrite, numRegAddr.Value, ConvertHexCodes2Bytes(textValue.Text))
    End Sub

    Private Function ConvertHexCodes2Bytes(ByVal txt As String) As Byte()
        Dim cBreaks As String = " ,;.:-"
        Dim validChars As String = "0123456789ABCDEF"
        Dim auxByte() As Byte = Nothing
        Dim strHex As String = ""

        If txt Is Nothing Then Return Nothing
        If Not IsValidHexadecimalText(txt) Then Return Nothing

        ' Each run of characters between separators is one token, and an odd-length token gets a
        ' leading zero. For "A,BCD", "A" becomes "0A" and "BCD" becomes "0BCD", so strHex is
        ' "0A0BCD". A separator at position 0 is dropped one character at a time.
        While Not String.IsNullOrEmpty(txt)
            Dim pos As UInt16
            If txt.IndexOfAny(cBreaks) >= 0 Then
                pos = txt.IndexOfAny(cBreaks)
            Else
                pos = txt.Length
            End If

            If pos = 0 Then
                txt = txt.Substring(1)
            ElseIf pos Mod 2 > 0 Then
                txt = "0" & txt
            Else
                strHex &= txt.Substring(0, pos)
                If pos = txt.Length Then
                    txt = Nothing
                Else
                    txt = txt.Substring(pos + 1)
                End If
            End If
        End While

        If strHex IsNot Nothing Then
            ' strHex always has an even length. "0A0BCD" gives three bytes: 0x0A, 0x0B and 0xCD.
            ReDim auxByte(CInt(strHex.Length / 2 - 1))
            Dim i8 As UInt16
            For i As UInt16 = 0 To strHex.Length - 1 Step 2
                i8 = i / 2
                ' The high digit's index times 16, plus the low digit's index, is at most 255, so
                ' it fits in a Byte.
                auxByte(i8) = 16 * validChars.IndexOf(strHex(i))
                auxByte(i8) += validChars.IndexOf(strHex(i + 1))
            Next
        End If

        Return auxByte
    End Function
End Class
