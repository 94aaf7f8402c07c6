' Finds the info card a NEO+ firmware image carries (device model and firmware version) in a file or in its bytes.
' The card (the device stand-in's format): "INFOCARD", format 1, model code (MELDAREL_DEVICE_MODELS),
' length + ASCII model text, length + ASCII version text ("v03.06.01.06"), and a check byte that
' makes the card's bytes add up to 0 (mod 256). It sits anywhere in the image, so it is searched for.

Public Class InfocardExtractor

    ''' <summary>The info card, decoded.</summary>
    Public Structure infocard_handy_t
        Public devModelCode As Integer
        Public devModelText As String
        Public fwVerText As String
    End Structure

    Private Shared ReadOnly CARD_MARK() As Byte = System.Text.Encoding.ASCII.GetBytes("INFOCARD")

    ''' <summary>True when the file holds a valid info card, which then fills card.</summary>
    Public Shared Function extractInfocardFromFile(ByVal filename As String, ByRef card As infocard_handy_t) As Boolean
        Dim data() As Byte
        Try
            data = IO.File.ReadAllBytes(filename)
        Catch ex As Exception
            Return False
        End Try
        Return extractInfocardFromBin(data, card)
    End Function

    ''' <summary>True when the bytes hold a valid info card (the first one found), which then fills card.</summary>
    Public Shared Function extractInfocardFromBin(ByVal data() As Byte, ByRef card As infocard_handy_t) As Boolean
        If data Is Nothing Then Return False
        For start As Integer = 0 To data.Length - CARD_MARK.Length
            If IsMarkAt(data, start) AndAlso ReadCard(data, start, card) Then Return True
        Next
        Return False
    End Function

    Private Shared Function IsMarkAt(ByVal data() As Byte, ByVal start As Integer) As Boolean
        For i As Integer = 0 To CARD_MARK.Length - 1
            If data(start + i) <> CARD_MARK(i) Then Return False
        Next
        Return True
    End Function

    Private Shared Function ReadCard(ByVal data() As Byte, ByVal start As Integer, ByRef card As infocard_handy_t) As Boolean
        Dim p As Integer = start + CARD_MARK.Length
        If p + 3 > data.Length OrElse data(p) <> 1 Then Return False
        Dim code As Integer = data(p + 1)
        p += 2
        Dim model As String = Nothing, version As String = Nothing
        If Not ReadText(data, p, model) OrElse Not ReadText(data, p, version) Then Return False
        If p >= data.Length Then Return False
        Dim sum As Integer = 0
        For i As Integer = start To p
            sum += data(i)
        Next
        If (sum And &HFF) <> 0 Then Return False
        card.devModelCode = code
        card.devModelText = model
        card.fwVerText = version
        Return True
    End Function

    Private Shared Function ReadText(ByVal data() As Byte, ByRef p As Integer, ByRef text As String) As Boolean
        If p >= data.Length Then Return False
        Dim n As Integer = data(p)
        If p + 1 + n > data.Length Then Return False
        text = System.Text.Encoding.ASCII.GetString(data, p + 1, n)
        p += 1 + n
        Return True
    End Function

End Class
