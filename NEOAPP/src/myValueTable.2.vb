''' <summary>
''' Builds a titled table of name/value label pairs on a form and lets the caller update the value
''' texts. The constructor makes nvalues pairs and uses two columns for fewer than four values, four
''' columns otherwise. The title spans the first row, and each name label is added just before its
''' value label, so the pairs fill the table row by row. setValues writes up to eight values by
''' position. getPos, getHeight and getWidth report where the table sits and how big it is, for
''' laying out nearby controls.
''' </summary>
Public Class myValueTable
    ' funzioni condivise da tutti i tipi di form
    ' visualizzazione valori generica
    Private table As TableLayoutPanel
    Private title_label As Windows.Forms.Label
    Private labels(), values() As Windows.Forms.Label
    ' func: costruttore; visualizza una tabella titolata con nvalues valori
    Public Sub New(ByRef form As Object, ByRef title As String, ByVal loc As Point, ByVal nvalues As Byte, ByVal names() As String)
        Dim i As Byte
        ' setup
        table = New TableLayoutPanel
        title_label = New Windows.Forms.Label
        ' names must hold at least nvalues entries, since the labelling loop indexes it up to
        ' nvalues-1.
        ReDim labels(nvalues - 1)
        ReDim values(nvalues - 1)
        For i = 0 To nvalues - 1
            labels(i) = New Windows.Forms.Label
            values(i) = New Windows.Forms.Label
        Next
        ' configura controlli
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
            ' The division gives a Double, and storing it rounds to even. For example, 5 values
            ' give 2.5+1=3.5, which becomes 4 rows, and 6 values give 4 rows.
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
        ' Spanning every column puts the title alone in row 0, so the first pair starts on row 1.
        table.SetColumnSpan(title_label, table.ColumnCount)
        ' configura labels/valori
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
            ' Placeholder text, shown until setValues writes a real value.
            values(i).Text = "000000.000"
            values(i).Visible = True
            values(i).TextAlign = ContentAlignment.MiddleLeft
            values(i).Width = 55
            values(i).Show()
        Next
        ' completa titolo e mostra tutto
        title_label.Width = table.Width
        table.Location = loc
        table.Visible = True
        table.Show()
    End Sub
    ' procedure pubbliche
    Public Sub setValues(Optional ByVal v1 As Object = 0, Optional ByVal v2 As Object = 0, Optional ByVal v3 As Object = 0, Optional ByVal v4 As Object = 0, Optional ByVal v5 As Object = 0, Optional ByVal v6 As Object = 0, Optional ByVal v7 As Object = 0, Optional ByVal v8 As Object = 0)
        ' Each argument that is used has ToString called on it, so it must not be Nothing. An
        ' argument left out shows as "0", and values past the eighth cannot be set here.
        If values.Length > 0 Then values(0).Text = v1.ToString
        If values.Length > 1 Then values(1).Text = v2.ToString
        If values.Length > 2 Then values(2).Text = v3.ToString
        If values.Length > 3 Then values(3).Text = v4.ToString
        If values.Length > 4 Then values(4).Text = v5.ToString
        If values.Length > 5 Then values(5).Text = v6.ToString
        If values.Length > 6 Then values(6).Text = v7.ToString
        If values.Length > 7 Then values(7).Text = v8.ToString
    End Sub
    ' torna posizione tabella
    Public Function getPos() As Point
        getPos = Me.table.Location
    End Function
    ''' <summary>
    ''' Size reflects AutoSize after the labels were added, so the result is the laid-out height,
    ''' not the 20 set at the start.
    ''' </summary>
    Public Function getHeight() As UInteger
        getHeight = Me.table.Size.Height
    End Function
    Public Function getWidth() As UInteger
        getWidth = Me.table.Size.Width
    End Function
End Class
