''' <summary>
''' Group box holding a two-column grid: the bundle number on the first row, then eight submap
''' choices, one row per channel.
''' </summary>
Public Class myCobranetTable
    Private box As GroupBox
    Private table As TableLayoutPanel
    Private label(8) As Label
    Public submap(8) As ComboBox
    Public bundle As NumericUpDown

    Public ReadOnly Property Location() As Point
        Get
            On Error Resume Next
            Return box.Location
        End Get
    End Property

    Public ReadOnly Property Width() As Integer
        Get
            On Error Resume Next
            Return box.Width
        End Get
    End Property

    Public ReadOnly Property Height() As Integer
        Get
            On Error Resume Next
            Return box.Height
        End Get
    End Property

    Public Shadows ReadOnly Property Size() As Point
        Get
            On Error Resume Next
            Return box.Size
        End Get
    End Property

    ''' <summary>
    ''' Only the inner table is toggled, so the group box and its title keep their enabled look.
    ''' </summary>
    Public Shadows Property Enabled() As Boolean
        Get
            Return table.Enabled
        End Get
        Set(ByVal value As Boolean)
            On Error Resume Next
            table.Enabled = value
        End Set
    End Property
    '---------------------------------------------------------------------------------------------

    Public Sub New(ByRef parent As Object, _
                   ByVal loc As Point, _
                   ByVal input As Boolean, _
                   ByVal number As Byte)
        box = New GroupBox
        box.Parent = parent
        box.Location = loc
        ' Output slots differ by a dark red title and PHY_IN choices instead of CN_IN.
        If input Then
            box.Text = "Input Slot " + number.ToString
        Else
            box.Text = "Output Slot " + number.ToString
            box.ForeColor = Color.DarkRed
        End If
        box.AutoSize = True

        table = New TableLayoutPanel
        table.Parent = box
        table.AutoSize = True
        table.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        table.Dock = DockStyle.Fill
        table.ColumnCount = 2
        table.RowCount = 9

        label(0) = New Label
        label(0).Dock = Windows.Forms.DockStyle.Fill
        label(0).TextAlign = ContentAlignment.MiddleRight
        label(0).Text = "Bundle"
        label(0).Font = New Font(label(0).Font, FontStyle.Bold)
        label(0).ForeColor = Color.DarkBlue
        label(0).Parent = table
        label(0).Width = 50

        bundle = New NumericUpDown
        bundle.Parent = table
        ' Minimum stays at the control default of 0, so the range is 0 to 65535.
        bundle.Maximum = 65535
        bundle.BackColor = Color.Cornsilk
        bundle.TextAlign = HorizontalAlignment.Center
        bundle.Width = 65

        box.Show()
        bundle.Show()
        table.Show()

        ' Cells fill in the order controls get their parent, so each label is parented before its
        ' combo to keep the label left and the combo right, as with label(0) and bundle above.
        Dim n As Byte
        Dim i As Byte
        For n = 0 To 7
            label(n + 1) = New Label
            label(n + 1).Parent = table
            label(n + 1).Dock = DockStyle.Fill
            label(n + 1).Text = "SubMap " + (n + 1).ToString
            label(n + 1).TextAlign = ContentAlignment.MiddleRight
            label(n + 1).ForeColor = Color.Black
            label(n + 1).AutoSize = False
            label(n + 1).Show()
            label(n + 1).Width = 60
            label(n + 1).Height = 15
            submap(n) = New ComboBox
            submap(n).Parent = table
            submap(n).Show()
            submap(n).AutoSize = False
            submap(n).Width = 90
            submap(n).Height = 15
            If input Then
                submap(n).Items.Add("<none>")
                submap(n).BackColor = Color.Honeydew
                For i = 1 To 8
                    submap(n).Items.Add("CN_IN " + i.ToString)
                    submap(n).BackColor = Color.Honeydew
                Next
            Else
                submap(n).Items.Add("<none>")
                submap(n).BackColor = Color.Honeydew
                For i = 1 To 8
                    submap(n).Items.Add("PHY_IN " + i.ToString)
                    submap(n).BackColor = Color.LavenderBlush
                Next
            End If
        Next

        box.AutoSize = True
        box.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        table.Update()
        box.Update()
    End Sub

End Class
