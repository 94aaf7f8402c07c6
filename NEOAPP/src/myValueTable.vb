''' <summary>
''' Shows a titled grid of name and value label pairs inside the given form and lets callers update
''' the values as text. The constructor creates nvalues pairs and reads one name per pair from
''' names, which must supply at least nvalues entries. Below four values it uses two columns with
''' one pair per row; from four up it uses four columns with two pairs per row. A title label spans
''' the first row, and each value starts as "000000.000". setValues writes its arguments in order
''' through ToString into the value labels, ignores arguments past the pair count and never updates
''' more than eight values. getPos, getHeight and getWidth report the grid's location and size.
''' </summary>
Public Class myValueTable
    Private table As New TableLayoutPanel
    Private title_label As New Label
    Private labels(-1) As Label
    Private values(-1) As Label
    '--------------------------------------------------------------------------------------------------------------
    Public Sub New(ByRef form As Object, _
                   ByRef title As String, _
                   ByVal loc As Point, _
                   ByVal nvalues As Byte, _
                   ByVal names() As String)
        '--
        ReDim labels(nvalues - 1)
        ReDim values(nvalues - 1)
        Dim i As Byte
        For i = 0 To nvalues - 1
            labels(i) = New Label
            values(i) = New Label
        Next
        '--
        table.Parent = form
        table.BackColor = Color.DarkGray
        table.Width = 20
        table.Height = 20
        table.AutoSize = True
        If nvalues < 4 Then
            table.ColumnCount = 2
            table.RowCount = nvalues + 1
        Else
            table.ColumnCount = 4
            table.RowCount = (nvalues / 2) + 1
        End If

        title_label.Parent = table
        title_label.Height = 20
        title_label.Width = table.Width
        title_label.Text = title
        title_label.TextAlign = ContentAlignment.MiddleLeft
        title_label.Visible = True
        title_label.ForeColor = Color.AliceBlue
        title_label.Show()
        table.SetColumnSpan(title_label, table.ColumnCount)
        For i = 0 To nvalues - 1
            labels(i).Parent = table
            labels(i).Width = 70
            labels(i).Height = 18
            labels(i).Text = names(i)
            labels(i).Visible = True
            labels(i).TextAlign = ContentAlignment.MiddleRight
            labels(i).Show()
            values(i).Parent = table
            values(i).Height = 18
            values(i).Text = "000000.000"
            values(i).Visible = True
            values(i).TextAlign = ContentAlignment.MiddleLeft
            values(i).Width = 55
            values(i).Show()
        Next

        title_label.Width = table.Width
        table.Location = loc
        table.Visible = True
        table.Show()
    End Sub
    '---------------------------------------------------------------------------------
    Public Sub setValues(Optional ByVal v1 As Object = 0, Optional ByVal v2 As Object = 0, Optional ByVal v3 As Object = 0, _
                         Optional ByVal v4 As Object = 0, Optional ByVal v5 As Object = 0, Optional ByVal v6 As Object = 0, _
                         Optional ByVal v7 As Object = 0, Optional ByVal v8 As Object = 0)
        If values.Length > 0 Then values(0).Text = v1.ToString
        If values.Length > 1 Then values(1).Text = v2.ToString
        If values.Length > 2 Then values(2).Text = v3.ToString
        If values.Length > 3 Then values(3).Text = v4.ToString
        If values.Length > 4 Then values(4).Text = v5.ToString
        If values.Length > 5 Then values(5).Text = v6.ToString
        If values.Length > 6 Then values(6).Text = v7.ToString
        If values.Length > 7 Then values(7).Text = v8.ToString
    End Sub
    '---------------------------------------------------------------------------------------------------------------
    Public Function getPos() As Point
        Return table.Location
    End Function
    '---------------------------------------------------------------------------------------------------------------
    Public Function getHeight() As UInteger
        Return table.Size.Height
    End Function
    '-------------------------------------------------------------------------------------------------------------
    Public Function getWidth() As UInteger
        Return table.Size.Width
    End Function
End Class
