' Drives three parts of the zone manager form: assigning outputs to the zone picked in the builder
' grid, editing the device's group table, and buttons that forward requests to the connected
' device object `neo`. Picking a zone row marks every output whose zone matches it and keeps those
' marks in currentOutputsAssignation as the baseline for later edits. Group editing is a mode
' switched by setEditGroupsMode. While it is on, adding, removing, clearing or importing rows
' changes dgGroups, and each change reruns validateGroupsConfigOnForm. That method builds a group
' array from the grid, checks and encodes it through NEO240EN, and writes warnings and recursivity
' levels back into the grid. The shared Automatico flag stops CellValueChanged from revalidating
' during writes made by the code, so it is set before bulk grid writes and cleared after them.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports MELDAREL.Device

Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

#Region "Outputs to Zone assignation (builder)"

    ''' <summary>
    ''' Rebuilds the assignment view for the selected zone. It clears the baseline array, parses the
    ''' zone number from the first cell of the single selected row, and ticks every output whose
    ''' zone equals it, both in the grid and in currentOutputsAssignation. For example, if
    ''' outputs(2).zone is 5 and zone 5 is selected, row 2 is ticked and the list shows "OutCh 3".
    ''' </summary>
    Private Sub dgZonesBuilder_SelectionChanged(sender As Object, e As EventArgs) Handles dgZonesBuilder.SelectionChanged

        ' Any runtime error jumps to L0, so Automatico is always restored. On that path the
        ' confirm and undo buttons keep their previous state.
        On Error GoTo L0

        Dim Ouputsind, filtrind As UShort
        Dim z As UShort
        Dim contadorsalidasconfiguradas As UShort
        Dim automaticotemp As Boolean

        ' Nothing is done while tabs are being refreshed or before the assignation array exists,
        ' so a partly built form is never touched.
        If sender Is Nothing Then Exit Sub
        If updatingTabs Then Exit Sub
        If currentOutputsAssignation Is Nothing Then Exit Sub

        'Necesario para que no salte la función al tocar las celdas
        automaticotemp = Automatico
        ' Counts the matching outputs, so an empty zone can show a placeholder instead of a blank
        ' list.
        contadorsalidasconfiguradas = 0
        ' Raising Automatico lets the checkbox writes below pass without the cell handlers
        ' treating them as user edits. The earlier value is saved and put back at L0.
        Automatico = True
        'Necesario para que no salte la función al tocar las celdas

        GroupOutputAssignation.Enabled = (dgZonesBuilder.SelectedRows.Count = 1)

        ' Resets the baseline, so outputs ticked for the previously selected zone do not carry
        ' over.
        For Ouputsind = 0 To currentOutputsAssignation.Length - 1
            currentOutputsAssignation(Ouputsind) = False
        Next

        ListAssignedOutputs.Items.Clear()
        ' Refreshes the outputs grid with zone 0 before any zone is known. It is called again
        ' below with the zone parsed from the selection.
        UpdateOutputsAssignationDatagrid(0)

        If dgZonesBuilder.SelectedRows.Count = 1 And neo.NeoConfig.zm.outputs IsNot Nothing Then

            ListAssignedOutputs.Items.Clear()

            ' If the cell does not parse, z ends as 0, nothing is ticked and the list stays empty.
            If UInt16.TryParse(dgZonesBuilder.SelectedRows(0).Cells(0).Value, z) Then


                ' The same index addresses the outputs array and the rows of dgOutputsBuilder, so
                ' row N of the grid is taken to be output N. The label is 1-based.
                For filtrind = 0 To neo.NeoConfig.zm.outputs.Length - 1
                    If neo.NeoConfig.zm.outputs(filtrind).zone = z Then
                        ListAssignedOutputs.Items.Add("OutCh " & (filtrind + 1).ToString())
                        dgOutputsBuilder.Rows(filtrind).Cells(0).Value = True
                        currentOutputsAssignation(filtrind) = True
                        contadorsalidasconfiguradas += 1
                    End If
                Next

                ' A zone with no outputs shows a placeholder line, so the list never looks
                ' unfilled.
                If contadorsalidasconfiguradas = 0 Then
                    ListAssignedOutputs.Items.Add("< no channels >")
                End If

            End If

            UpdateOutputsAssignationDatagrid(z)

            ' Makes sure some output row is selected, so the Select and Deselect menu items have a
            ' target right after a zone change.
            If dgOutputsBuilder.SelectedRows.Count <= 0 AndAlso dgOutputsBuilder.Rows IsNot Nothing Then
                If dgOutputsBuilder.Rows.Count > 0 Then
                    dgOutputsBuilder.Rows(0).Selected = True
                End If
            End If

        Else
            dgOutputsBuilder.ClearSelection()
        End If

        ' A fresh zone selection has no pending changes. Checkbox clicks or the Select/Deselect
        ' menu turn these buttons back on.
        btnConfirmAssignation.Enabled = False
        btnUndoChanges.Enabled = False

' Reached both after normal completion and after an error.
L0:
        Automatico = automaticotemp

    End Sub

    ''' <summary>
    ''' Only clicks in the checkbox column (index 0) on a real row count. The header row has index
    ''' -1. The clicked row is also selected so the menu items act on it.
    ''' </summary>
    Private Sub dgOutputsBuilder_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgOutputsBuilder.CellContentClick

        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            btnConfirmAssignation.Enabled = True
            btnUndoChanges.Enabled = True
            dgOutputsBuilder.Rows(e.RowIndex).Selected = True
        End If

    End Sub

    ''' <summary>
    ''' Serves both menu items. The target value is True when the sender is the Select item and
    ''' False for Deselect. Rows that already hold the target value are skipped, so the confirm and
    ''' undo buttons turn on only when a box actually changes.
    ''' </summary>
    Private Sub SelectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectToolStripMenuItem.Click, DeselectToolStripMenuItem.Click
        If dgOutputsBuilder.Rows IsNot Nothing Then
            If (dgOutputsBuilder.Rows.Count > 0) Then
                For Each row In dgOutputsBuilder.SelectedRows
                    If row.Cells(0).Value <> sender.Equals(SelectToolStripMenuItem) Then
                        btnConfirmAssignation.Enabled = True
                        btnUndoChanges.Enabled = True
                        row.Cells(0).Value = sender.Equals(SelectToolStripMenuItem)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects every output row, which widens what the Select and Deselect items then change.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        If dgOutputsBuilder.RowCount > 0 Then
            dgOutputsBuilder.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Clears the row selection, so a following Select or Deselect changes nothing.
    ''' </summary>
    Private Sub SelectNoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectNoneToolStripMenuItem.Click
        If dgOutputsBuilder.RowCount > 0 Then
            dgOutputsBuilder.ClearSelection()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs only when the form is initialised and the device is connected. Otherwise the click does
    ''' nothing. The chosen text file path is passed to the device object for import.
    ''' </summary>
    Private Sub btnImportExtraInfo_Click(sender As Object, e As EventArgs) Handles btnImportExtraInfo.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    Dim myOpen As New OpenFileDialog
                    myOpen.Filter = "Text Files | *.txt"
                    myOpen.InitialDirectory = neo.NEOLDAWorkingPath
                    If myOpen.ShowDialog() = DialogResult.OK Then
                        neo.foImportZoneManagerExtraInfo(myOpen.FileName)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the current zone manager configuration (neo.NeoConfig.zm) to the chosen text file,
    ''' under the same guards as import.
    ''' </summary>
    Private Sub btnExportExtraInfo_Click(sender As Object, e As EventArgs) Handles btnExportExtraInfo.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    Dim mySave As New SaveFileDialog
                    mySave.Filter = "Text Files | *.txt"
                    mySave.InitialDirectory = neo.NEOLDAWorkingPath
                    If mySave.ShowDialog() = DialogResult.OK Then
                        neo.foEncodeZoneManagerExtraInfo(neo.NeoConfig.zm, mySave.FileName)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards the clone request to the device, and only when the form is initialised and
    ''' connected.
    ''' </summary>
    Private Sub btnClonePa2Va_Click(sender As Object, e As EventArgs) Handles btnClonePa2Va.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    neo.foSetClonePAVolumesToVA()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns on every VA volume on the device. The disable button below sends the same call with
    ''' False.
    ''' </summary>
    Private Sub btnEnableAllVaVolumes_Click(sender As Object, e As EventArgs) Handles btnEnableAllVaVolumes.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    neo.foSetAllVaVolumesEnable(True)
                End If
            End If
        End If
    End Sub
    Private Sub btnDisableAllVaVolumes_Click(sender As Object, e As EventArgs) Handles btnDisableAllVaVolumes.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    neo.foSetAllVaVolumesEnable(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tab change refreshes which PA volume controls are shown.
    ''' </summary>
    Private Sub TabControlMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlMain.SelectedIndexChanged
        UpdatePAVolumeVisibility()
    End Sub

#Region "Group edition"

    ''' <summary>
    ''' Replaces all grid rows with one row per group. A group's type code picks an item of the type
    ''' combo box. The selection column is rebuilt from itemIdList, so {1,2,3} becomes " 1, 2, 3",
    ''' and an empty or missing list leaves the cell Nothing. All cells end white, the colour used
    ''' for rows that match the device, while LightYellow marks unsaved rows.
    ''' </summary>
    Private Sub WriteGroupsToForm(ByRef groups() As NEO240EN.stGROUP_CONFIG)

        Dim stz As NEO240EN.stGROUP_CONFIG
        Dim gi As Byte
        Dim selstring As String
        Dim ij As Integer

        dgGroups.Rows.Clear()

        If groups Is Nothing Then
            labelGroupsCount.Text = "Count = 0"
        Else

            For Each stz In groups

                gi = 0
                selstring = Nothing

                ' Codes 1 to 3 select that combo item. Any other code, including 0, shows item 0.
                If stz.type < 4 And stz.type > 0 Then
                    gi = stz.type
                End If

                If stz.itemIdList IsNot Nothing Then
                    For ij = 0 To stz.itemIdList.Length - 1
                        selstring = selstring & " " & stz.itemIdList(ij).ToString
                        If ij <> stz.itemIdList.Length - 1 Then
                            selstring = selstring & ","
                        End If
                    Next
                End If

                ' The type cell is added empty and then set to the combo item, fetched by column
                ' index and the index of the last row.
                dgGroups.Rows.Add(New String() {stz.id.ToString, "", selstring, stz.desc, stz.recursivityLevel.ToString})
                Dim cbox As DataGridViewComboBoxCell = dgGroups.Item(colGroupsType.Index, dgGroups.Rows.Count - 1)
                cbox.Value = cbox.Items(gi)
                labelGroupsCount.Text = "Count = " & groups.Length.ToString

            Next
        End If

        ' Repaints every cell white, including when groups is Nothing and the grid is empty.
        For Each row In dgGroups.Rows
            For Each col In row.Cells
                col.Style.BackColor = Color.White
            Next
        Next

    End Sub

    ''' <summary>
    ''' Does something only when the device is connected and its etxFwVer is 140 or more. In edit
    ''' mode the grid is kept and tinted yellow to show unsaved state. Otherwise it is reloaded from
    ''' the device configuration, which drops any grid edits.
    ''' </summary>
    Private Sub UpdateGroupsOnPanel()

        If neo.Connected Then
            If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then

                If groupsIsEditing Then
                    For Each row In dgGroups.Rows
                        For Each col In row.Cells
                            col.Style.BackColor = Color.LightYellow
                        Next
                    Next
                Else
                    WriteGroupsToForm(neo.NeoConfig.zm.groups)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets or unsets edtion status on Groups editor
    ''' </summary>
    ''' <param name="enable">TRUE to enable editor. FALSE otherwise</param>
    Private Sub setEditGroupsMode(ByVal enable As Boolean)

        ' groupsIsEditing gates the add, remove and clear handlers, the revalidation in
        ' CellValueChanged, and the local branch of the factory reset.
        groupsIsEditing = enable
        btnEditMode.Enabled = Not enable
        btnConfirmChanges.Enabled = enable
        btnDiscardChanges.Enabled = enable
        btnClearGroups.Enabled = enable
        btnAddGroups.Enabled = enable
        btnRemoveGroup.Enabled = enable
        btnExportGroupsConf.Enabled = enable
        btnImportGroupsConf.Enabled = enable
        dgGroups.ReadOnly = Not enable
        ' The designer's column flags were set while the grid was read-only, so they follow the grid
        ' (Mono keeps them otherwise).
        For Each col As DataGridViewColumn In dgGroups.Columns
            col.ReadOnly = Not enable
        Next
        ' The edit-mode label is shown exactly while editing is on.
        labelEditMode.Visible = enable

        'Update contents of groups editor
        UpdateGroupsOnPanel()

    End Sub

    ''' <summary>
    ''' Editing is allowed only while the device is present, connected and not in EMG status. Each
    ''' refusal is reported in the message log.
    ''' </summary>
    Private Sub btnEditGroups_Click(sender As Object, e As EventArgs) Handles btnEditMode.Click

        If neo Is Nothing Then
            AddMessage(BrandTextHelper.BrandText("Error: lost link with NEO device"), Color.Red)
        Else
            If Not neo.Connected Then
                AddMessage(BrandTextHelper.BrandText("Error: lost link with NEO device"), Color.Red)
            Else
                If neo.NeoConfig.systemStatus.EMG_Active Then
                    AddMessage("Error: cannot edit groups during EMG status", Color.Red)
                Else
                    setEditGroupsMode(True)

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Leaving edit mode calls UpdateGroupsOnPanel with editing off, which reloads the grid from
    ''' neo.NeoConfig.zm.groups and so discards unsent rows.
    ''' </summary>
    Private Sub btnDiscardGroups_Click(sender As Object, e As EventArgs) Handles btnDiscardChanges.Click
        setEditGroupsMode(False)

    End Sub

    ''' <summary>
    ''' Runs the same device guards as entering edit mode, then revalidates the grid. Only a
    ''' configuration that passes is sent. Edit mode then ends, which reloads the grid from the
    ''' device configuration held in neo.NeoConfig.
    ''' </summary>
    Private Sub btnSaveGroups_Click(sender As Object, e As EventArgs) Handles btnConfirmChanges.Click
        If neo Is Nothing Then
            AddMessage(BrandTextHelper.BrandText("Error: lost link with NEO device"), Color.Red)
        Else
            If Not neo.Connected Then
                AddMessage(BrandTextHelper.BrandText("Error: lost link with NEO device"), Color.Red)
            Else
                If neo.NeoConfig.systemStatus.EMG_Active Then
                    AddMessage("Error: cannot edit groups during EMG status", Color.Red)
                Else
                    If Not validateGroupsConfigOnForm() Then
                        AddMessage("ERROR: invalid groups configuration detected", Color.Red)
                    Else
                        neo.foSetGroupsConfig(buildGroupArrayFromPanel)
                        setEditGroupsMode(False)
                        AddMessage(BrandTextHelper.BrandText("Done. Sent new config to NEO"), Color.Green)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' In edit mode the reset is local: the grid is cleared and one default group is added per
    ''' zone. Because the grid starts empty, 8 zones give IDs 1 to 8, and adding stops at 64 rows.
    ''' Outside edit mode the user must confirm, and then the reset request goes to the device.
    ''' </summary>
    Private Sub btnGroupFactoryReset_Click(sender As Object, e As EventArgs) Handles btnGroupFactoryReset.Click

        If groupsIsEditing Then

            btnClearGroups_Click(sender, e)

            For i = 1 To neo.NeoConfig.zm.zones.Length

                btnAddGroups_Click(sender, e)

            Next
        Else
            If MessageBox.Show(BrandTextHelper.BrandText("You are about to clear all Goups configuration on the NEO device." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Confirm?"), BrandTextHelper.BrandText("Groups Factory Reset"), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
                neo.foSetGroupsFactoryReset()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Empties the grid while editing. Validation still runs, so the warning label and state match
    ''' the empty table.
    ''' </summary>
    Private Sub btnClearGroups_Click(sender As Object, e As EventArgs) Handles btnClearGroups.Click

        If groupsIsEditing Then
            dgGroups.Rows.Clear()
            labelGroupsCount.Text = "Count = 0"
            validateGroupsConfigOnForm()
        End If

    End Sub

    ''' <summary>
    ''' Appends a group with the lowest positive ID not yet used, while fewer than 64 rows exist.
    ''' For example, with rows holding IDs 1, 2 and 4, the loop tries 1 (taken), 2 (taken) and 3
    ''' (free), so the new row gets ID 3, selection "3" and label "Group 03". Rows whose ID cell
    ''' does not parse as a byte are ignored. The search stops at 255 even if that ID is taken.
    ''' </summary>
    Private Sub btnAddGroups_Click(sender As Object, e As EventArgs) Handles btnAddGroups.Click

        Dim usableID As Byte = 0
        Dim idtemp As Byte
        Dim isNewgroupIdAvailable As Boolean

        If groupsIsEditing Then

            If dgGroups.Rows.Count < 64 Then

                ' Suppresses the per-cell CellValueChanged revalidation while the row is added.
                ' Validation runs once explicitly afterwards.
                Automatico = True

                Do

                    usableID = usableID + 1
                    isNewgroupIdAvailable = True
                    For Each row As DataGridViewRow In dgGroups.Rows
                        If Byte.TryParse(row.Cells(colGroupsId.Index).Value, idtemp) Then
                            If usableID = idtemp Then
                                'find a new usable group ID already in use!
                                isNewgroupIdAvailable = False
                                Exit For
                            End If
                        End If
                    Next

                Loop While isNewgroupIdAvailable = False And usableID < Byte.MaxValue

                ' The new row uses entry 2 of groupsTypeText as its type, its own ID as its
                ' selection, and recursivity level "0".
                dgGroups.Rows.Add(New String() {usableID.ToString, groupsTypeText(2), usableID.ToString, "Group " & usableID.ToString("00"), "0"})

                For Each col As DataGridViewCell In dgGroups.Rows(dgGroups.Rows.Count - 1).Cells
                    ' Yellow marks the new row as not yet sent to the device.
                    col.Style.BackColor = Color.LightYellow
                Next

                labelGroupsCount.Text = "Count = " & dgGroups.Rows.Count.ToString
                validateGroupsConfigOnForm()
                Automatico = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected rows while editing. Automatico keeps the removals from triggering
    ''' revalidation one by one, and one explicit validation follows.
    ''' </summary>
    Private Sub btnRemoveGroup_Click(sender As Object, e As EventArgs) Handles btnRemoveGroup.Click

        If groupsIsEditing Then
            If dgGroups.Rows.Count > 0 Then

                If dgGroups.SelectedRows.Count > 0 Then

                    Automatico = True
                    For Each short_row In dgGroups.SelectedRows
                        dgGroups.Rows.Remove(short_row)
                    Next

                    labelGroupsCount.Text = "Count = " & dgGroups.Rows.Count.ToString
                    validateGroupsConfigOnForm()
                    Automatico = False


                End If
            End If
        End If

    End Sub

    Private Sub dgGroups_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgGroups.CellValueChanged

        ' Revalidation needs all of these: an initialised form, a user edit (not a write by the
        ' code), a connected device and a non-empty grid.
        If Iniciado Then
            If Not Automatico Then
                If Not neo Is Nothing Then
                    If neo.Connected Then
                        If dgGroups.Rows IsNot Nothing Then
                            If dgGroups.Rows.Count > 0 Then
                                ' Only user edits to real cells in edit mode revalidate. Header
                                ' events, programmatic writes made while Automatico is set and the
                                ' level column (which the validation itself writes) are ignored.
                                If Not (e.RowIndex < 0 Or e.ColumnIndex < 0 Or e.ColumnIndex = colGroupRecLevel.Index) Then
                                    If groupsIsEditing Then
                                        validateGroupsConfigOnForm()
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an array of Groups from the information in form
    ''' </summary>
    ''' <returns>array of groups</returns>
    Private Function buildGroupArrayFromPanel() As NEO240EN.stGROUP_CONFIG()

        ' One element per grid row. A grid with no rows gives an empty array.
        Dim groups(dgGroups.Rows.Count - 1) As NEO240EN.stGROUP_CONFIG
        Dim i As Integer
        Dim row As DataGridViewRow
        Dim cbox As DataGridViewComboBoxCell
        Dim recursivityLevels() As UInt16
        Dim confStatus As NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS = NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.NONE

        For i = 0 To groups.Length - 1
            row = dgGroups.Rows(i)
            cbox = dgGroups.Item(colGroupsType.Index, row.Index)
            ' The type code is the position of the shown value in the combo list, the same mapping
            ' WriteGroupsToForm uses when loading.
            groups(i).type = CByte(cbox.Items.IndexOf(cbox.Value))
            ' An ID that is not a number from 0 to 255 is stored as 0.
            If Not Byte.TryParse(row.Cells(colGroupsId.Index).Value, groups(i).id) Then
                groups(i).id = 0
            End If
            If row.Cells(colGroupsSelection.Index).Value Is Nothing Then
                groups(i).itemIdList = Nothing
            Else
                ' Selection text is turned into a sorted ID array. Badly formed text gives an
                ' empty array.
                groups(i).itemIdList = convertGroupSelection(row.Cells(colGroupsSelection.Index).Value.ToString)
            End If
            If row.Cells(colGroupsLabel.Index).Value Is Nothing Then
                groups(i).desc = String.Empty
            Else
                groups(i).desc = row.Cells(colGroupsLabel.Index).Value.ToString
            End If
        Next

        'Update recursivity levels of groups
        Call NEO240EN.fbUpdateGroupsRecursivityLevel(groups, confStatus, recursivityLevels)

        ' validateGroupsConfigOnForm reads recursivityLevel from this array to fill the level
        ' column.
        Return groups
    End Function

    ''' <summary>
    ''' Validates the group selection (items) on groups definition
    ''' </summary>
    ''' <returns>TRUE if valid. FALSE otherwise</returns>
    Private Function validateGroupsSelectionItems() As Boolean

        ' Checks the selection text of every row. An empty selection is accepted only when the
        ' type text contains "ALL" (any case). Each checked row gets its ID and selection cells
        ' coloured black or red, and the loop keeps going after a failure so that every bad row is
        ' marked. Rows accepted by the "ALL" rule keep their earlier colours.
        Dim OutputGroupIndex As UInt16
        Dim isValid_selectionItems As Boolean
        Dim isValidConfig As Boolean = True
        Dim selectionItemStr As String

        If dgGroups.Rows Is Nothing Then
            Return True
        Else
            If dgGroups.Rows.Count <= 0 Then
                Return True
            Else


                For OutputGroupIndex = 0 To dgGroups.Rows.Count - 1

                    If dgGroups.Item(colGroupsSelection.Index, OutputGroupIndex).Value Is Nothing Then
                        selectionItemStr = String.Empty
                    Else
                        selectionItemStr = dgGroups.Item(colGroupsSelection.Index, OutputGroupIndex).Value.ToString
                    End If
                    If selectionItemStr.Length <= 0 Then
                        ' Reads the type cell's text, so each row needs a type value here.
                        If dgGroups.Item(colGroupsType.Index, OutputGroupIndex).Value.ToString.ToUpper.Contains("ALL") Then
                            'no selection list, however the group type admits no selecction list
                            Continue For
                        Else
                            isValid_selectionItems = False
                        End If
                    Else
                        isValid_selectionItems = validateGroupSelection(dgGroups.Item(colGroupsSelection.Index, OutputGroupIndex).Value.ToString)
                    End If

                    If isValid_selectionItems Then
                        dgGroups.Item(colGroupsId.Index, OutputGroupIndex).Style.ForeColor = Color.Black
                        dgGroups.Item(colGroupsSelection.Index, OutputGroupIndex).Style.ForeColor = Color.Black
                    Else
                        dgGroups.Item(colGroupsId.Index, OutputGroupIndex).Style.ForeColor = Color.Red
                        dgGroups.Item(colGroupsSelection.Index, OutputGroupIndex).Style.ForeColor = Color.Red
                        isValidConfig = False
                    End If

                Next

                ' True only if no row failed.
                Return isValidConfig

            End If
        End If

    End Function


    ''' <summary>
    ''' Validates the Groups configuration from form
    ''' </summary>
    ''' <returns>TRUE if OK. False if corrup config</returns>
    Private Function validateGroupsConfigOnForm() As Boolean

        ' Validates in three stages and stops at the first failing one. First the selection text
        ' format is checked. Then NEO240EN checks the groups built from the grid for meaning. Then
        ' the groups are encoded and size limits are applied. The return value is whether the
        ' warning label ended up hidden, so every failure path shows the label. Recursivity levels
        ' are written back unless the format stage fails.
        Dim errorstr As String = String.Empty
        Dim resultsConfig As NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS
        Dim idsList As UInt16() = New UInt16() {}
        Dim i, j As UInt16
        Dim groups(-1) As NEO240EN.stGROUP_CONFIG
        Dim groupDescBuffer(-1) As Byte
        Dim groupCfgBuffer As UInt16 = 0
        Dim errsCnt As UInt16 = 0

        'Begin check
        If Not validateGroupsSelectionItems() Then

            ' A format error returns before any groups are built, so the level column is not
            ' refreshed on this path.
            labelGroupsWarning.Text = "ERROR: Invalid selection(s) detected!"
            labelGroupsWarning.Visible = True
            Return False

        End If

        ' ID colours are reset so that only the IDs reported by the semantic check below turn red.
        If dgGroups.Rows.Count <> 0 Then
            For i = 0 To dgGroups.Rows.Count - 1
                dgGroups.Item(colGroupsId.Index, i).Style.ForeColor = Color.Black
            Next
        End If

        'Creates a temp. groups list according to form information
        groups = buildGroupArrayFromPanel()

        'Begin check
        If Not NEO240EN.fbValidateGroupsConfig(groups, resultsConfig, idsList) Then

            ' Turns the library result into a message. An unknown result gives empty text, but the
            ' label is still shown, so the method still returns False.
            Select Case resultsConfig

                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.INVALID_GROUP_ID
                    errorstr = "ERROR: Invalid group IDs detected"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.DUPLICATED_GROUP_ID
                    errorstr = "ERROR: Duplicated group IDs detected"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.INVALID_GROUP_SELECTION
                    errorstr = "ERROR: Invalid group selection list(s) detected"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.SELF_DEPENDENCY
                    errorstr = "ERROR: Self dependency detected on group"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.SELECTION_UNEXISTING_REFERENCES
                    errorstr = "ERROR: Detected invalid IDs on selection list"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.ALL_GROPUS_INDIRECT_CALL
                    errorstr = "ERROR: Detected indirect call to all groups"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.ALL_ZONES_INDIRECT_CALL
                    errorstr = "ERROR: Detected indirect call to all zones"
                Case NEO240EN.GROUP_CONFIG_VALIDATION_RESULTS.UNSAFE_LOOPS
                    errorstr = "ERROR: Detected unsafe loops (cyclic recursivity dependency)"
                Case Else
                    errorstr = String.Empty

            End Select

            labelGroupsWarning.Text = errorstr
            labelGroupsWarning.Visible = True

            ' For each offending ID, every row whose ID parses to that value is coloured red. For
            ' example, idsList {3} with two rows of ID 3 marks both rows. errsCnt only holds the
            ' parsed row ID.
            For Each errorId In idsList
                For j = 0 To dgGroups.Rows.Count - 1
                    If dgGroups.Item(colGroupsId.Index, j).Value IsNot Nothing Then
                        If UInt16.TryParse(dgGroups.Item(colGroupsId.Index, j).Value.ToString, errsCnt) Then
                            If errorId = errsCnt Then
                                dgGroups.Item(colGroupsId.Index, j).Style.ForeColor = Color.Red
                            End If
                        End If
                    End If
                Next
            Next

        Else

            'At this point, configuration is valid (at app level) but must be checked higher limits (encoding)
            If Not NEO240EN.fbEncodeGroupsConfiguration(groups, groupDescBuffer, groupCfgBuffer) Then

                labelGroupsWarning.Text = "ERROR: Groups config encoding failed"
                labelGroupsWarning.Visible = True

            Else

                'now check against max config size
                If groupCfgBuffer + 32US > 1024 Then

                    ' The message reports the overrun. For example, a value of 1000 gives 1032,
                    ' which is over 1024 by 8 bytes.
                    labelGroupsWarning.Text = String.Format("ERROR: Groups config size exceded in {0} bytes", groupCfgBuffer + 32US - 1024US)
                    labelGroupsWarning.Visible = True

                Else

                    'now check against max desc size
                    If groupDescBuffer.Length > 4000 Then

                        labelGroupsWarning.Text = String.Format("ERROR: Groups desriptions size exceded in {0} bytes", groupDescBuffer.Length - 4000)
                        labelGroupsWarning.Visible = True

                    Else

                        labelGroupsWarning.Visible = False

                    End If

                End If
            End If
        End If

        ' Writes the computed levels into the level column, whether or not validation passed.
        ' CellValueChanged ignores this column, so these writes do not start another validation.
        If Not groups.Length = 0 Then
            For i = 0 To groups.Length - 1
                dgGroups.Item(colGroupRecLevel.Index, i).Value = groups(i).recursivityLevel.ToString
            Next
        End If

        ' A hidden warning label means every stage passed.
        Return Not labelGroupsWarning.Visible

    End Function

    ''' <summary>
    ''' Verify that the passed string has a valid format of group selection (valid chars)
    ''' </summary>
    ''' <param name="str">string with group selection</param>
    ''' <returns>True if format OK. False otherwise</returns>
    Private Function validateGroupSelection(ByVal str As String) As Boolean

        ' Checks only the character set (digits, spaces and commas) and rejects Nothing or empty
        ' text. Structure is not checked, so "1,,2" passes and its empty piece becomes 0 in
        ' convertGroupSelection.
        Dim charVal As Char

        If str Is Nothing Then Return False
        If str.Length <= 0 Then Return False

        For Each charVal In str
            If Not "0123456789 ,".Contains(charVal) Then Return False
        Next

        Return True

    End Function

    ''' <summary>
    ''' Transforms an string in format "X, Y, Z,...,N" in to a sorted array of U16 IDs
    ''' </summary>
    ''' <param name="str">string to convert to array of U16</param>
    ''' <returns>converted array of U16 IDs (invalid IDs are set to 0). If the string format is not valid, an empty array will be returned</returns>
    Private Function convertGroupSelection(ByVal str As String) As UInt16()

        ' Removes all spaces, splits on commas and parses each piece. Empty pieces, non-numbers
        ' and values above 1024 become 0. The result is sorted ascending, so zeros come first. For
        ' example, " 5, 2,,1500" becomes "5,2,,1500", then {5,2,0,0}, then {0,0,2,5}. Text that
        ' fails the character check gives an empty array.
        Dim ids(-1) As UInt16
        Dim i As Integer
        Dim strs() As String = Nothing
        Dim currentValue As UInt16

        If Not validateGroupSelection(str) Then
            Return ids
        End If

        strs = str.Trim.Replace(" ", "").Split(",")

        ReDim ids(strs.Length - 1)

        For i = 0 To strs.Length - 1
            If Not UInt16.TryParse(strs(i), currentValue) Then
                ids(i) = 0
            Else
                If currentValue > 1024 Then
                    ids(i) = 0
                Else
                    ids(i) = currentValue
                End If
            End If
        Next

        Array.Sort(ids)

        Return ids

    End Function

    ''' <summary>
    ''' The export is refused unless the grid validates. A fresh array built from the grid is then
    ''' encoded, and the byte array from the encoder's second argument is written as the .bin file.
    ''' A cancelled dialog, an encoding failure and a write failure each log their own message.
    ''' </summary>
    Private Sub btnExportGroupsConf_Click(sender As Object, e As EventArgs) Handles btnExportGroupsConf.Click  'descargar a archivo como binario

        Dim saveDialog As SaveFileDialog = New SaveFileDialog()
        Dim groupCfgBuffer() As Byte = {} 'zero size means empty config
        Dim groupDescBuffer As UInt16 = 0
        Dim groups(-1) As NEO240EN.stGROUP_CONFIG

        saveDialog.Filter = "Binary files (*.bin)|*.bin"
        saveDialog.FileName = ""
        saveDialog.InitialDirectory = neo.NEOLDAWorkingPath

        If Not validateGroupsConfigOnForm() Then
            AddMessage("ERROR: invalid configurations detected", Color.Red)
        Else
            If Not saveDialog.ShowDialog() = DialogResult.OK Then
                AddMessage("Export operation aborted by user", Nothing)
            Else
                If Not NEO240EN.fbEncodeGroupsConfiguration(buildGroupArrayFromPanel(), groupCfgBuffer, groupDescBuffer) Then
                    AddMessage("Error: encoding configuration failed", Color.Red)
                Else
                    'Write file
                    Try
                        File.WriteAllBytes(saveDialog.FileName, groupCfgBuffer)
                        AddMessage("Export to file done successfully", Color.Green)
                    Catch ex As Exception
                        AddMessage("Error: writting to file failed", Color.Red)
                    End Try
                End If
            End If
        End If

        ' Clears the local references after every outcome.
        groupCfgBuffer = Nothing
        saveDialog = Nothing

    End Sub

    ''' <summary>
    ''' After a file is chosen and the overwrite is confirmed, the file bytes are decoded into
    ''' groups. Only a successful decode replaces the grid, so a bad file leaves the current rows
    ''' untouched.
    ''' </summary>
    Private Sub btnImportGroupsConf_Click(sender As Object, e As EventArgs) Handles btnImportGroupsConf.Click 'subir un archivo y mostrarlo

        Dim openDialog As OpenFileDialog = New OpenFileDialog()
        Dim groups(-1) As NEO240EN.stGROUP_CONFIG
        Dim buf(-1) As Byte

        openDialog.Filter = "Binary files (*.bin)|*.bin"
        openDialog.FileName = ""
        openDialog.InitialDirectory = neo.NEOLDAWorkingPath


        If openDialog.ShowDialog = DialogResult.OK Then
            If MessageBox.Show("You are about to overwrite all existing Groups configuration. Confirm?", "Groups Conguration Import", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                If Not NEO240EN.fbDecodeGroupsConfiguration(File.ReadAllBytes(openDialog.FileName), groups) Then
                    AddMessage("Could not load configuration. Invalid file format?", Color.Red)
                Else
                    ' Rows are written whole before they are checked (Mono raises CellValueChanged for
                    ' each cell of a row being added).
                    Automatico = True
                    WriteGroupsToForm(groups)
                    Automatico = False
                    ' One validation runs after all rows are in place. It sets the warning label
                    ' and fills the level column for the imported groups.
                    validateGroupsConfigOnForm()
                    AddMessage("New groups configuration loaded to form", Nothing)
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Switches the audio-network tab between its two modes using deviceInfo.isNeoPlus. The first
    ''' mode uses stream labels and shows the pre-link and details columns, the encryption checkbox
    ''' and the Tx IP address. The other uses bundle labels and hides them. Both branches set the
    ''' same controls, so nothing from the previous mode is left showing when the device changes.
    ''' </summary>
    Private Sub AdaptFormToCobranetOrAesMode()

        If neo.NeoConfig.deviceInfo.isNeoPlus Then

            TabPageCobranet.Text = "AES67 Streams"
            colBundle.HeaderText = "Stream ID"

            GroupBoxTx.Text = "AES67 Stream Transmission (Tx)"
            GroupBoxRx.Text = "AES67 Streams Reception (Rx)"
            LabelTxStream.Text = "Tx Stream ID"

            colSourceBundle.HeaderText = "Stream ID"
            colPreLink.Visible = True
            colDetails.Visible = True
            checkAudioEncrypt.Visible = True
            labelTxIpAddrTitle.Visible = True
            labelTxIpAddr.Visible = True

        Else

            TabPageCobranet.Text = "Cobranet Audio"
            colBundle.HeaderText = "Bundle"
            GroupBoxTx.Text = "Cobranet Transmission (Tx)"
            GroupBoxRx.Text = "Cobranet Reception (Rx)"
            LabelTxStream.Text = "Tx Bundle"
            colSourceBundle.HeaderText = "Bundle"
            colPreLink.Visible = False
            colDetails.Visible = False


            checkAudioEncrypt.Visible = False
            labelTxIpAddrTitle.Visible = False
            labelTxIpAddr.Visible = False
        End If

    End Sub

End Class
