Namespace NEXOApp.SubForms

    ''' <summary>
    ''' Edit / Confirm / Discard bar of an editable panel. Edit shows while not editing, Confirm and
    ''' Discard while editing. Each button switches the bar's own state and raises EditModeChanged:
    ''' Edit (True, False), Confirm (False, True), Discard (False, False). The host may set
    ''' EditModeActive back, for instance when a confirmed configuration does not validate.
    ''' </summary>
    Public Class meldarelEditBar
        Inherits UserControl

        Public Event EditModeChanged As EditModeChangedEventHandler

        Friend WithEvents btnEdit As Button
        Friend WithEvents btnConfirm As Button
        Friend WithEvents btnDiscard As Button
        Private editActive As Boolean = False

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            btnEdit = New Button With {.Name = "btnEdit", .Text = "Edit", .Dock = DockStyle.Right, .Width = 80, .UseVisualStyleBackColor = True}
            btnConfirm = New Button With {.Name = "btnConfirm", .Text = "Confirm", .Dock = DockStyle.Right, .Width = 80, .UseVisualStyleBackColor = True}
            btnDiscard = New Button With {.Name = "btnDiscard", .Text = "Discard", .Dock = DockStyle.Right, .Width = 80, .UseVisualStyleBackColor = True}
            ' Docked right in reverse order: Confirm ends up left of Discard.
            Controls.Add(btnEdit)
            Controls.Add(btnDiscard)
            Controls.Add(btnConfirm)
            Height = 25
            UpdateButtons()
        End Sub

        ''' <summary>True while the panel is in edit mode.</summary>
        Public Property EditModeActive As Boolean
            Get
                Return editActive
            End Get
            Set(value As Boolean)
                editActive = value
                UpdateButtons()
            End Set
        End Property

        Private Sub UpdateButtons()
            btnEdit.Visible = Not editActive
            btnConfirm.Visible = editActive
            btnDiscard.Visible = editActive
        End Sub

        Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
            EditModeActive = True
            RaiseEvent EditModeChanged(True, False)
        End Sub

        Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
            EditModeActive = False
            RaiseEvent EditModeChanged(False, True)
        End Sub

        Private Sub btnDiscard_Click(sender As Object, e As EventArgs) Handles btnDiscard.Click
            EditModeActive = False
            RaiseEvent EditModeChanged(False, False)
        End Sub
    End Class

End Namespace
