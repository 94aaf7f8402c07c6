' The button editor of one ACSI profile (formAcsiNet's profiles grid), written for the missing form.

''' <summary>
''' Shows the buttons of one ACSI address: what each button is assigned to and whether it works in
''' group mode. Read-only when the profiles are not being edited. ShowDialog gives OK when the
''' edit is accepted; GetEditedConfiguration then holds the row with the new button lists.
''' </summary>
Public Class formAcsiButtonsEdit

    ''' <summary>Buttons shown for a profile without any: an MPS8Z has 8 zone buttons.</summary>
    Private Const DEFAULT_BUTTONS As Integer = 8

    Private config As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO
    Private parentLoc As New Point(0, 0)
    Private viewOnly As Boolean = False

    Public Sub New(ByVal row As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO, ByVal loc As Point, ByVal [readOnly] As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        Me.Icon = Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone
        BrandTextHelper.BrandTextControl(Me)

        config = row
        parentLoc = loc
        viewOnly = [readOnly]

        labelTitle.Text = "Buttons of ACSI address #" & row.addr.ToString
        Dim count As Integer = Math.Max(If(row.btnAssignation Is Nothing, 0, row.btnAssignation.Length),
                                        If(row.btnInGroupMode Is Nothing, 0, row.btnInGroupMode.Length))
        If count = 0 Then count = DEFAULT_BUTTONS

        For i As Integer = 0 To count - 1
            ' A button without an assignation goes to its own number, as the profiles grid reads it.
            Dim assignation As Byte = CByte(Math.Min(i + 1, 255))
            If row.btnAssignation IsNot Nothing AndAlso i < row.btnAssignation.Length Then assignation = row.btnAssignation(i)
            Dim groupMode As Boolean = row.btnInGroupMode IsNot Nothing AndAlso i < row.btnInGroupMode.Length AndAlso row.btnInGroupMode(i)
            dgButtons.Rows.Add((i + 1).ToString, assignation.ToString, groupMode)
        Next

        dgButtons.ReadOnly = viewOnly
        btnOk.Visible = Not viewOnly
        If viewOnly Then btnCancel.Text = "Close"
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
        Me.BringToFront()
    End Sub

    ''' <summary>The row given to the constructor with the edited button lists.</summary>
    Public Function GetEditedConfiguration() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO
        Return config
    End Function

    ''' <summary>Accepts only when every assignation is a number from 0 to 255; wrong cells turn red.</summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If viewOnly Then Return
        dgButtons.EndEdit()

        Dim assignation(dgButtons.RowCount - 1) As Byte
        Dim groupMode(dgButtons.RowCount - 1) As Boolean
        Dim valid As Boolean = True
        For i As Integer = 0 To dgButtons.RowCount - 1
            Dim cell As DataGridViewCell = dgButtons.Rows(i).Cells(colAssignation.Index)
            If cell.Value IsNot Nothing AndAlso Byte.TryParse(cell.Value.ToString.Trim, assignation(i)) Then
                cell.Style.ForeColor = Color.Black
            Else
                cell.Style.ForeColor = Color.Red
                valid = False
            End If
            groupMode(i) = CBool(dgButtons.Rows(i).Cells(colGroupMode.Index).Value)
        Next
        If Not valid Then
            MessageBox.Show("Button assignations must be numbers from 0 to 255.", "Invalid value", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        config.btnAssignation = assignation
        config.btnInGroupMode = groupMode
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then btnCancel_Click(sender, e)
    End Sub

    Private Sub dgButtons_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgButtons.CellContentClick
        ' Commits a check box click at once, so OK reads it.
        If e.ColumnIndex = colGroupMode.Index Then dgButtons.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub
End Class
