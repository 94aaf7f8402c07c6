Public Class myCobranetTable
    ' tabella gestione slot
    ' verranno visualizzati gli 8 submap
    Private box As Windows.Forms.GroupBox
    Private table As Windows.Forms.TableLayoutPanel
    Private label() As Windows.Forms.Label
    Public bundle As Windows.Forms.NumericUpDown
    ''' <summary>
    ''' The constructor fills indices 0 to 7, and submap(i) sits beside the label "SubMap i+1".
    ''' </summary>
    Public submap(8) As Windows.Forms.ComboBox

    Public ReadOnly Property Enabled As Boolean
        Get
            Enabled = table.Enabled
        End Get
    End Property

    ' constructor
    Public Sub New(ByRef parent As Object, ByVal loc As Point, ByVal input As Boolean, ByVal number As Byte)
        ReDim label(8)
        box = New Windows.Forms.GroupBox
        box.Parent = parent
        box.Location = loc
        If input Then
            box.Text = "Input Slot " & number.ToString
        Else
            box.Text = "Output Slot " & number.ToString
            box.ForeColor = Color.DarkRed
        End If
        box.AutoSize = True
        ' table
        table = New Windows.Forms.TableLayoutPanel
        table.Parent = box
        table.AutoSize = True
        table.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        table.Dock = DockStyle.Fill
        ' Each control is added by setting its Parent, so it takes the next free cell, left to
        ' right. Row 0 therefore holds the Bundle label and field, and rows 1–8 pair each SubMap
        ' label with its combo.
        table.ColumnCount = 2
        table.RowCount = 9
        ' bundle
        label(0) = New Windows.Forms.Label
        label(0).Dock = DockStyle.Fill
        label(0).TextAlign = Drawing.ContentAlignment.MiddleRight
        label(0).Text = "Bundle"
        label(0).Font = New Drawing.Font(label(0).Font, FontStyle.Bold)
        label(0).ForeColor = Color.DarkBlue
        label(0).Parent = table
        label(0).Width = 50
        bundle = New Windows.Forms.NumericUpDown()
        bundle.Parent = table
        bundle.Maximum = 65535
        bundle.BackColor = Color.Cornsilk
        bundle.TextAlign = HorizontalAlignment.Center
        bundle.Width = 65
        box.Show()
        bundle.Show()
        table.Show()
        ' sub-map
        For i As Byte = 0 To 7
            label(i + 1) = New Windows.Forms.Label
            label(i + 1).Parent = table
            label(i + 1).Dock = DockStyle.Fill
            label(i + 1).Text = "SubMap " & (1 + i).ToString
            label(i + 1).TextAlign = Drawing.ContentAlignment.MiddleRight
            label(i + 1).ForeColor = Color.Black
            label(i + 1).AutoSize = False
            label(i + 1).Show()
            label(i + 1).Width = 60
            label(i + 1).Height = 15
            submap(i) = New Windows.Forms.ComboBox
            submap(i).Parent = table
            submap(i).Show()
            submap(i).AutoSize = False
            submap(i).Width = 90
            submap(i).Height = 15
            If input Then
                submap(i).Items.Add("<none>")
                submap(i).BackColor = Color.Honeydew
                For j As Byte = 1 To 8
                    submap(i).Items.Add("CN_IN " & j.ToString)
                    submap(i).BackColor = Color.Honeydew
                Next
            Else
                submap(i).Items.Add("<none>")
                submap(i).BackColor = Color.Honeydew
                For j As Byte = 1 To 8
                    submap(i).Items.Add("PHY_IN " & j.ToString)
                    submap(i).BackColor = Color.LavenderBlush
                Next
            End If
        Next

        box.AutoSize = True
        box.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        table.Update()
        box.Update()

    End Sub

End Class
