' Drives the event-manager editing screen for a connected device: context-menu commands,
' double-clicks and the Enter key on the four grids (triggers, conditions, actions, events), and
' the buttons that enter, confirm or discard edit mode. Most actions go through neo and run only
' while it is connected; selected rows give the Byte indices passed to its clear, enable, launch
' and kill calls. Reading or editing an item requires edit mode, so a double-click or Enter first
' enters edit mode and only a later one calls ReadSelectedItem. The editionDone flag is set by
' menu edits and read by the discard button to decide whether to ask first. Helper functions
' convert condition expressions between word and symbol form and parse hex-code text into a byte
' array.
Imports MELDAREL.Device
Imports MELDAREL.EventManagement

Partial Public Class formEvents
    Inherits Form

    '********************************************************************************************
    '*************************      GENERAL EVENTS MANAGER       ********************************
    '********************************************************************************************

#Region "GENERAL EVENTS MANAGER"
    ''' <summary>
    ''' Sets editionDone for edit commands, handles Enter Edit Mode on any tab, then sends the
    ''' clicked command to the grid on the selected tab, using that grid's selected rows as targets.
    ''' </summary>
    Private Sub CommonContextMenuStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles CommonContextMenuStrip.ItemClicked

        ' Nothing is flagged or sent while neo is missing or disconnected.
        If neo Is Nothing OrElse Not neo.Connected Then Return

        ' editionDone is set for Enable, Disable, Clear and Clear All whenever edit mode is
        ' active, before the tab and selection checks below, so it is set even if no command is
        ' sent afterwards.
        If neo.EventManagerEditModeActive Then
            If e.ClickedItem.Equals(ToolStripMenuItemEnable) Then
                editionDone = True
            ElseIf e.ClickedItem.Equals(ToolStripMenuItemDisable) Then
                editionDone = True
            ElseIf e.ClickedItem.Equals(ToolStripMenuItemClear) Then
                editionDone = True
            ElseIf e.ClickedItem.Equals(ToolStripMenuItemClearAll) Then
                editionDone = True
            End If
        End If

        ' Enter Edit Mode does not depend on the tab or the selection, so it returns before the
        ' tab dispatch.
        If e.ClickedItem.Equals(ToolStripMenuItemEnterEditMode) Then
            neo.sEventManagerEnterEditorMode()
            Return
        End If


        ' Tabs 0 to 3 map to the triggers, conditions, actions and events grids; each branch acts
        ' only when its grid has at least one selected row and its installed list is not Nothing.
        Select Case Me.TabControl1.SelectedIndex
            Case 0 'triggers
                If Not datagridTriggers.SelectedRows Is Nothing AndAlso datagridTriggers.SelectedRows.Count > 0 AndAlso datagridTriggers.Rows.Count > 0 Then
                    If neo.NeoConfig.events.tInstalled IsNot Nothing Then
                        Dim indTrigger As Byte = CByte(datagridTriggers.SelectedRows(0).Cells(0).Value)
                        If e.ClickedItem.Equals(ToolStripMenuItemClear) Then
                            ' Clear goes to every selected trigger row and passes the raw value of
                            ' the row's second cell, not a CByte value from the first cell as on
                            ' the other tabs.
                            For i As Integer = 0 To datagridTriggers.SelectedRows.Count - 1
                                neo.foSetClearTrigger(datagridTriggers.SelectedRows(i).Cells(1).Value)
                            Next
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemClearAll) Then
                            ' Clear All is one call, whatever the number of selected rows.
                            neo.foSetClearAllTriggers()
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemReadConfig) Then
                            ReadSelectedItem()
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemGenSingleCond) Then
                            RunAutoConditionGenerator(AutoCondGenType.SINGLE_CONDITION)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemGenORCond) Then
                            RunAutoConditionGenerator(AutoCondGenType.MULTIPLE_CONDITION_OR)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemGenANDCond) Then
                            RunAutoConditionGenerator(AutoCondGenType.MULTIPLE_CONDITION_AND)
                        End If
                    End If
                End If
            Case 1 'conditions
                If Not datagridConditions.SelectedRows Is Nothing AndAlso datagridConditions.SelectedRows.Count > 0 AndAlso datagridConditions.Rows.Count > 0 AndAlso neo.NeoConfig.events.cInstalled IsNot Nothing Then
                    ' Enable, Disable and Clear apply to every selected row; Read Config calls
                    ' ReadSelectedItem once, for the first entry of SelectedRows.
                    For i As Integer = 0 To datagridConditions.SelectedRows.Count - 1
                        ' CByte throws if the first cell is not numeric or is outside 0 to 255.
                        Dim indCond As Byte = CByte(datagridConditions.SelectedRows(i).Cells(0).Value)
                        If e.ClickedItem.Equals(ToolStripMenuItemEnable) Then
                            neo.foSetConditionEnable(True, indCond)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemDisable) Then
                            neo.foSetConditionEnable(False, indCond)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemClear) Then
                            neo.foSetClearCondition(indCond)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemClearAll) Then
                            neo.foSetClearAllConditions()
                            ' Exit For keeps Clear All from being sent once per selected row.
                            Exit For
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemReadConfig) Then
                            ReadSelectedItem()
                            Exit For
                        End If
                    Next
                End If
            Case 2 'actions
                ' Unlike conditions and events, actions have no Enable or Disable branch; only
                ' Clear, Clear All and Read Config act here.
                If Not datagridActions.SelectedRows Is Nothing AndAlso datagridActions.SelectedRows.Count > 0 AndAlso datagridActions.Rows.Count > 0 AndAlso neo.NeoConfig.events.aInstalled IsNot Nothing Then
                    If e.ClickedItem.Equals(ToolStripMenuItemClear) Then
                        For i As Integer = 0 To datagridActions.SelectedRows.Count - 1
                            neo.foSetClearAction(CByte(datagridActions.SelectedRows(i).Cells(0).Value))
                        Next
                    ElseIf e.ClickedItem.Equals(ToolStripMenuItemClearAll) Then
                        neo.foSetClearAllActions()
                    ElseIf e.ClickedItem.Equals(ToolStripMenuItemReadConfig) Then
                        ReadSelectedItem()
                    End If
                End If
            Case 3 'events
                If Not datagridEvents.SelectedRows Is Nothing AndAlso datagridEvents.SelectedRows.Count > 0 AndAlso datagridEvents.Rows.Count > 0 AndAlso neo.NeoConfig.events.eInstalled IsNot Nothing Then
                    ' Enable, Disable and Clear go to every selected event; Launch, Stop, Clear
                    ' All and Read Config leave the loop after the first entry of SelectedRows.
                    For i As Integer = 0 To datagridEvents.SelectedRows.Count - 1
                        Dim indEv As Byte = CByte(datagridEvents.SelectedRows(i).Cells(0).Value)
                        If e.ClickedItem.Equals(ToolStripMenuItemEnable) Then
                            neo.foSetEventEnable(True, indEv)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemDisable) Then
                            neo.foSetEventEnable(False, indEv)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemLaunch) Then
                            neo.foSetEventLaunch(indEv)
                            ' With three rows selected, only the event in SelectedRows(0) is
                            ' launched.
                            Exit For
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemStop) Then
                            neo.foSetEventKill(indEv)
                            Exit For
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemClear) Then
                            neo.foSetClearEvent(indEv)
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemClearAll) Then
                            neo.foSetClearAllEvents()
                            Exit For
                        ElseIf e.ClickedItem.Equals(ToolStripMenuItemReadConfig) Then
                            ReadSelectedItem()
                            Exit For
                        End If
                    Next
                End If

        End Select
    End Sub
    Private Sub chkVAEvent_CheckedChanged(sender As Object, e As EventArgs) Handles chkVAEvent.CheckedChanged
        ' The evacuation-sequence box can be changed only while the VA event box is checked.
        chkEvacSequence.Enabled = chkVAEvent.Checked
    End Sub
    ''' <summary>
    ''' The first double-click on any grid enters edit mode; once edit mode is active, a
    ''' double-click reads the selected item instead.
    ''' </summary>
    Private Sub datagrids_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles datagridTriggers.MouseDoubleClick, datagridConditions.MouseDoubleClick, datagridActions.MouseDoubleClick, datagridEvents.MouseDoubleClick
        If neo Is Nothing OrElse Not neo.Connected Then Return
        If Not neo.EventManagerEditModeActive Then
            neo.sEventManagerEnterEditorMode()
        Else
            ReadSelectedItem()
        End If
    End Sub
    Private Sub DataGridViews_KeyDown(sender As Object, e As KeyEventArgs) Handles datagridTriggers.KeyDown, datagridConditions.KeyDown, datagridActions.KeyDown, datagridEvents.KeyDown
        If e.KeyData = Keys.Enter Then
            ' The key is marked handled before the connection check, so Enter is consumed even
            ' when neo is missing or disconnected.
            e.Handled = True
            If Not neo Is Nothing AndAlso neo.Connected Then
                If neo.EventManagerEditModeActive Then
                    ReadSelectedItem()
                Else
                    neo.sEventManagerEnterEditorMode()
                End If
            End If
        End If

    End Sub
#End Region

    '********************************************************************************************
    '*************************           EVENTS TESTER           ********************************
    '********************************************************************************************

#Region "EVENTS TESTER"
    ''' <summary>
    ''' Lets the user pick a .bin file and encodes the current event configuration into it; the
    ''' returned state is checked but has no effect.
    ''' </summary>
    Private Sub btnTEST_Encoder_Click(sender As Object, e As EventArgs) Handles btnTEST_Encoder.Click
        Dim res As Collection

        If Not neo Is Nothing Then
            If neo.Connected Then
                Dim saveFD As New SaveFileDialog
                saveFD.FileName = String.Empty
                saveFD.InitialDirectory = events_working_path
                saveFD.Filter = "Binary files (*.bin)|*.bin"
                ' This assignment replaces the empty name set above, so the dialog offers
                ' eventTest.bin in events_working_path.
                saveFD.FileName = "eventTest.bin"
                If saveFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The whole neo.NeoConfig.events structure is passed along with the chosen
                    ' path.
                    res = neo.fEncodeEventManager(neo.NeoConfig.events, saveFD.FileName)
                    If res.Item("state") = NEO240EN.NEO_RESULT.NEO_SUCCESS Then

                    End If
                End If
            End If
        End If
    End Sub
#End Region

    '********************************************************************************************
    '*********************          EVENTS CONFIGURATOR          ********************************
    '********************************************************************************************

#Region "EVENTS CONFIGURATOR"
    Private Sub btnEditMode_Click(sender As Object, e As EventArgs) Handles btnEditMode.Click
        ' Iniciado is checked here and in the confirm and discard handlers, but not in the grid
        ' and menu handlers.
        If neo Is Nothing OrElse Not Iniciado OrElse Not neo.Connected Then Return
        ' In safe mode edit mode is refused with an error box and the device is not contacted.
        If neo.NeoConfig.deviceInfo.safeModeActivated Then
            MessageBox.Show("Safe Mode Actived", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If Not neo.EventManagerEditModeActive Then
                neo.sEventManagerEnterEditorMode()
            End If
        End If
    End Sub

    Private Sub btnConfirmEdition_Click(sender As Object, e As EventArgs) Handles btnConfirmChanges.Click
        If neo Is Nothing OrElse Not Iniciado OrElse Not neo.Connected OrElse Not neo.EventManagerEditModeActive Then Return
        Dim res As Collection, errStr As String
        Dim limT, limC, limA, limE As UShort
        ' Each list may hold at most 99 items before changes can be committed.
        limT = 99
        limC = 99
        limA = 99
        limE = 99
        ' With tCount = 100 and the other counts at 99 or below, only the line "Triggers limit
        ' exceeded (99)" is added, and the method exits without leaving edit mode.
        If neo.NeoConfig.events.tCount > limT Or neo.NeoConfig.events.cCount > limC Or neo.NeoConfig.events.aCount > limA Or neo.NeoConfig.events.eCount > limE Then
            errStr = "Forbideen operation:" & vbCrLf
            If neo.NeoConfig.events.tCount > limT Then errStr &= vbCrLf & "  - Triggers limit exceeded (" & limT.ToString() & ")"
            If neo.NeoConfig.events.cCount > limC Then errStr &= vbCrLf & "  - Conditions limit exceeded (" & limC.ToString() & ")"
            If neo.NeoConfig.events.aCount > limA Then errStr &= vbCrLf & "  - Actions limit exceeded (" & limA.ToString() & ")"
            If neo.NeoConfig.events.eCount > limE Then errStr &= vbCrLf & "  - Events limit exceeded (" & limE.ToString() & ")"
            MessageBox.Show(errStr, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Passing True to the exit call commits the edits; any state other than NEO_SUCCESS is
        ' shown in the message.
        res = neo.foEventManagerExitEditorMode(True)
        If res.Item("state") <> NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            errStr = "Error occurred:" & vbCrLf & res.Item("state").ToString()
            MessageBox.Show(errStr, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub btnDiscardEdition_Click(sender As Object, e As EventArgs) Handles btnDiscardChanges.Click
        If neo Is Nothing OrElse Not Iniciado OrElse Not neo.Connected OrElse Not neo.EventManagerEditModeActive Then Return
        ' The prompt appears only after a menu edit set editionDone; otherwise edit mode is left
        ' at once.
        If editionDone Then
            If MessageBox.Show("Are you sure to exit edit mode and discard changes?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then Exit Sub
        End If

        ' False leaves edit mode without committing; the returned result is not checked.
        neo.foEventManagerExitEditorMode(False)
        ' Only this path sets needToUpdatePanel; the confirm path does not.
        needToUpdatePanel = True
    End Sub

    Private Sub datagrids_SelectionChanged(sender As Object, e As EventArgs) Handles datagridTriggers.SelectionChanged, datagridConditions.SelectionChanged, datagridActions.SelectionChanged, datagridEvents.SelectionChanged
        'disable buttons if 0 or >1 elements selected
        btnEditTrigger.Enabled = (datagridTriggers.SelectedRows.Count = 1)
        ' Every grid's edit button is recomputed on any grid's selection change, and each is
        ' enabled only for exactly one selected row.
        btnEditCondition.Enabled = (datagridConditions.SelectedRows.Count = 1)
        btnEditAction.Enabled = (datagridActions.SelectedRows.Count = 1)
        btnEditEvent.Enabled = (datagridEvents.SelectedRows.Count = 1)
    End Sub

    ''' <summary>
    ''' Turns a word-form condition into symbol form: trims, maps AND, OR and NOT to &amp;, | and !,
    ''' then removes every space; Nothing gives Nothing.
    ''' </summary>
    Private Function ConvertText2Cond(txt As String) As String
        Dim condText As String
        If txt Is Nothing Then
            condText = Nothing
        Else
            condText = txt.Trim()
            'logic operators
            condText = condText.Replace("AND", "&")
            ' Replace is ordinal and case-sensitive, so only uppercase keywords are mapped and the
            ' letters are replaced wherever they appear.
            condText = condText.Replace("OR", "|")
            condText = condText.Replace("NOT", "!")

            'clear text
            For i As Integer = condText.Length - 1 To 0 Step -1
                ' The loop runs backwards so removing a character does not shift positions still
                ' to be checked; "A AND NOT B" becomes "A&!B".
                If condText(i) = " " Then condText = condText.Remove(i, 1)
            Next

        End If
        Return condText
    End Function
    ''' <summary>
    ''' Reverses ConvertText2Cond for display by spacing out operators and parentheses; Nothing
    ''' gives Nothing.
    ''' </summary>
    Private Function ConvertCond2Text(txt As String) As String
        Dim condText As String
        If txt Is Nothing Then
            condText = Nothing
        Else
            condText = txt.Trim()

            'logic operators
            condText = condText.Replace("&", " AND ")
            ' After these replacements "A&!B" is "A AND  NOT B", with two spaces before NOT.
            condText = condText.Replace("|", " OR ")
            condText = condText.Replace("!", " NOT ")

            condText = condText.Replace("(", " ( ")
            condText = condText.Replace(")", " ) ")

            ' Each pair of spaces becomes one, so "A AND  NOT B" becomes "A AND NOT B"; the result
            ' is not trimmed again, so "(A&B)" keeps a leading and trailing space.
            condText = condText.Replace("  ", " ")
            condText = condText.Replace("   ", " ")
        End If

        Return condText
    End Function
    ''' <summary>
    ''' Returns True when every character is a separator (space , ; . : -) or a hex digit of either
    ''' case; Nothing and the empty string give True.
    ''' </summary>
    Private Function CheckTextIsValidHexCodes(txt As String) As Boolean
        Dim settingsCharValid As String
        Dim isCondTextValid As Boolean
        'char definition
        settingsCharValid = " ,;.:-0123456789abcdefABCDEF"
        isCondTextValid = False
        'check string
        If txt IsNot Nothing Then
            For Each chr As Char In txt
                If settingsCharValid.IndexOf(chr) < 0 Then
                    ' Despite its name, the flag is set when a disallowed character is seen, and
                    ' the function returns its negation.
                    isCondTextValid = True 'char is not valid
                End If
            Next
        End If

        Return Not isCondTextValid
    End Function
    ''' <summary>
    ''' Parses hex-code text into bytes: tokens between separators are read as hex, and a token of
    ''' odd length gets a leading zero; Nothing, text with a disallowed character, or text without
    ''' any hex digit gives Nothing.
    ''' </summary>
    Private Function ConvertHexCodes2Bytes(txt As String) As Byte()
        Dim charHexSeparator As String
        Dim charHexValue As String
        Dim buffCodes() As Byte
        Dim tempTxt As String
        Dim condText As String
        Dim code As String
        Dim codeSelEnd As UShort
        Dim indCond As UShort

        'txt without separators to be converted in a byte array
        condText = ""

        'char definition
        charHexSeparator = " ,;.:-"
        charHexValue = "0123456789ABCDEF"

        'check input string
        If txt Is Nothing Then
            Return Nothing
        ElseIf Not CheckTextIsValidHexCodes(txt) Then
            Return Nothing
        End If

        ' Uppercasing lets lowercase digits be found in charHexValue when the bytes are built.
        tempTxt = Trim(txt).ToUpperInvariant()
        'convert text into codes to be sent to the controller
        While Not String.IsNullOrEmpty(tempTxt)
            ' codeSelEnd is the position of the first separator, or the full length when none is
            ' left, so code is the next token.
            If tempTxt.IndexOfAny(charHexSeparator.ToCharArray) >= 0 Then
                codeSelEnd = tempTxt.IndexOfAny(charHexSeparator.ToCharArray)
            Else
                codeSelEnd = tempTxt.Length
            End If
            code = tempTxt.Substring(0, codeSelEnd)
            ' A separator at the start, such as a run of separators, is dropped one character at a
            ' time; an odd-length token is padded and read again on the next pass.
            If codeSelEnd = 0 Then
                tempTxt = tempTxt.Substring(1)
            ElseIf codeSelEnd Mod 2 > 0 Then
                'if not even then add 1 zero
                tempTxt = "0" & tempTxt
            Else
                condText &= code
                ' For "A 1B2": "A" is padded to "0A" and kept, then "1B2" is padded to "01B2",
                ' giving condText "0A01B2".
                If codeSelEnd = tempTxt.Length Then
                    tempTxt = Nothing
                Else
                    ' Skipping codeSelEnd + 1 drops the token and the separator after it.
                    tempTxt = tempTxt.Substring(codeSelEnd + 1)
                End If
            End If
        End While

        'convert into byte array
        If condText = "" Then buffCodes = Nothing : Return buffCodes
        ' condText has an even length because only even-length tokens are appended, so the
        ' division is exact.
        ReDim buffCodes(condText.Length / 2 - 1)
        For i As UInt16 = 0 To condText.Length - 1 Step 2
            indCond = i / 2
            ' Each pair of characters becomes one byte, high digit times 16 plus low digit, so
            ' "0A01B2" gives 10, 1 and 178.
            buffCodes(indCond) = 16 * charHexValue.IndexOf(condText(i))
            buffCodes(indCond) += charHexValue.IndexOf(condText(i + 1))
        Next

        Return buffCodes
    End Function


#End Region

End Class
