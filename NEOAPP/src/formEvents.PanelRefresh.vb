' Keeps the form's event-configuration tabs in step with the device object neo. Timer1 shows
' object counts and the active and in-execution lists on every tick. Timer2 watches connection and
' data freshness and, once eventInfo data is on date, rebuilds the triggers, conditions, actions,
' events and messages panels. The shared flag needToUpdatePanel is set whenever data is missing or
' stale and cleared after a rebuild, and the edit-mode controls are switched only when
' FormEditionEnabled's answer changes between ticks. The GoToPage methods set default selections
' for a tab and move the single PanelEditMode into that tab.
Imports NEOAPP.MELDAREL.Device

Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

    'Actualiza los textbox con informacion de la cantidad de objetos
    'instalados en la config de NEO
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Both checks come before any use of neo, so while disconnected or before Iniciado is set
        ' the boxes keep whatever values and colours the last good tick left.
        If neo Is Nothing Then Exit Sub
        If (neo.Connected = False Or Iniciado = False) Then Exit Sub

        'Bloqueando Configuracion
        neo.EventManagerActivateSubscription(60)
        ' Both subscription calls repeat on every tick with the same argument 60, so they are
        ' re-requested at the timer's interval rather than made once.
        neo.AudioRecordsActivateSubscription(60)


        'Mostrando Datos
        txtTriggersCount.Text = neo.NeoConfig.events.tCount.ToString
        txtConditionsCount.Text = neo.NeoConfig.events.cCount.ToString
        txtActionsCount.Text = neo.NeoConfig.events.aCount.ToString
        txtEventsCount.Text = neo.NeoConfig.events.eCount.ToString

        ' The evacuation sequence count is shown without the red/black limit check that the four
        ' counts below get.
        textEvacSeqCount.Text = neo.NeoConfig.events.evacCount.ToString

        'Revisando si superan el maximo
        If neo.NeoConfig.events.tCount > 99 Then
            ' The limit is strictly greater than 99, so 100 turns the text red and 99 stays black.
            ' Each branch sets the colour on every tick, so it returns to black when the count
            ' drops.
            txtTriggersCount.ForeColor = Color.Red
        Else
            txtTriggersCount.ForeColor = Color.Black
        End If

        If neo.NeoConfig.events.cCount > 99 Then
            txtConditionsCount.ForeColor = Color.Red
        Else
            txtConditionsCount.ForeColor = Color.Black
        End If

        If neo.NeoConfig.events.aCount > 99 Then
            txtActionsCount.ForeColor = Color.Red
        Else
            txtActionsCount.ForeColor = Color.Black
        End If

        If neo.NeoConfig.events.eCount > 99 Then
            txtEventsCount.ForeColor = Color.Red
        Else
            txtEventsCount.ForeColor = Color.Black
        End If


        ' A Nothing array and an empty array both show "None". Otherwise the box is cleared and
        ' each entry is appended with its own CRLF, so the text ends with a line break.
        If neo.NeoConfig.events.tActive Is Nothing Then
            txtTriggersActive.Text = "None"
        ElseIf neo.NeoConfig.events.tActive.Length = 0 Then
            txtTriggersActive.Text = "None"
        Else
            txtTriggersActive.Text = ""
            For Each a As String In neo.NeoConfig.events.tActive
                txtTriggersActive.Text += a
                txtTriggersActive.Text += vbCrLf
            Next
        End If

        If neo.NeoConfig.events.cActive Is Nothing Then
            txtConditionsActive.Text = "None"
        ElseIf neo.NeoConfig.events.cActive.Length = 0 Then
            txtConditionsActive.Text = "None"
        Else
            txtConditionsActive.Text = ""
            ' Condition ids arrive as bytes and are written in plain decimal, so 7 shows as "7",
            ' not the two-digit "07" used in the grids.
            For Each a As Byte In neo.NeoConfig.events.cActive
                txtConditionsActive.Text += a.ToString
                txtConditionsActive.Text += vbCrLf
            Next
        End If

        If neo.NeoConfig.events.eActive Is Nothing Then
            txtEventsActive.Text = "None"
        ElseIf neo.NeoConfig.events.eActive.Length = 0 Then
            txtEventsActive.Text = "None"
        Else
            txtEventsActive.Text = ""
            For Each a As Byte In neo.NeoConfig.events.eActive
                txtEventsActive.Text += a.ToString
                txtEventsActive.Text += vbCrLf
            Next
        End If

        If neo.NeoConfig.events.eInExecution Is Nothing Then
            txtEventsOnExecution.Text = "None"
        ElseIf neo.NeoConfig.events.eInExecution.Length = 0 Then
            txtEventsOnExecution.Text = "None"
        Else
            txtEventsOnExecution.Text = ""
            ' Events in execution use the same None/one-per-line layout as the active lists above.
            For Each a As Byte In neo.NeoConfig.events.eInExecution
                txtEventsOnExecution.Text += a.ToString
                txtEventsOnExecution.Text += vbCrLf
            Next

        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' With On Error Resume Next, a runtime error in any statement moves on to the next one. A
        ' failure inside one panel update therefore does not stop the later updates, the reset of
        ' needToUpdatePanel or the edit-mode switching.
        On Error Resume Next

        ' Static locals keep their values between ticks. rTries starts at 0 after each "Data
        ' Updated" and goes up once per quiet tick, so the 52nd later tick (when rTries is 51,
        ' above 50) clears the status label.
        Static rTries As Integer = 0
        ' Because lastConnected starts as True, a first tick with isConn False runs the switching
        ' block and disables editing. A first tick with isConn True skips it and leaves the
        ' controls in their designer state.
        Static lastConnected As Boolean = True
        Dim isConn As Boolean

        ' Losing the connection sets needToUpdatePanel, so every panel is rebuilt after
        ' reconnection as soon as the data is on date again.
        If neo Is Nothing Or neo.Connected = False Then
            ToolStripStatusLabel1.Text = "Not connected"
            needToUpdatePanel = True
            isConn = False
        Else
            ' From here on, isConn holds FormEditionEnabled's answer, not just the connection
            ' state, and that answer drives all the enabling below.
            isConn = FormEditionEnabled()

            ' While eventInfo is not on date, the rebuild waits and the flag stays set, so the
            ' panels are refreshed on the first tick after the data arrives.
            If Not neo.OnDate(NEO240EN.NEO_DATA_VERSIONS.eventInfo) Then
                ToolStripStatusLabel1.Text = "Retrieving Data"
                needToUpdatePanel = True
            Else
                If needToUpdatePanel Then
                    'Panel triggers
                    ToolStripStatusLabel1.Text = "Data Updated"
                    rTries = 0
                    ' Triggers come first because UpdateTriggersOnPanel refills lbTAvailable.
                    ' UpdateConditionsOnPanel and UpdateEventsOnPanel each end by refreshing the
                    ' trigger tab's condition/event list.
                    UpdateTriggersOnPanel()
                    UpdateConditionsOnPanel()
                    UpdateActionsOnPanel()
                    UpdateEventsOnPanel()
                    UpdateMessagesOnPanel()
                    needToUpdatePanel = False
                Else
                    ' The counter stops rising once it passes 50, so the label keeps being cleared
                    ' on every later quiet tick until the next rebuild resets rTries.
                    If rTries > 50 Then
                        ToolStripStatusLabel1.Text = ""
                    Else
                        rTries += 1
                    End If
                End If
            End If
        End If

        ' The block runs only on a change between ticks, not on every tick. editionDone is reset
        ' on each switch. The aggregate, confirm and discard buttons follow isConn, while
        ' btnEditMode does the opposite.
        If lastConnected <> isConn Then
            editionDone = False

            btnAggregateEvents.Enabled = isConn
            btnConfirmChanges.Enabled = isConn
            btnDiscardChanges.Enabled = isConn
            btnEditMode.Enabled = Not isConn

            labelEditMode.Visible = isConn

            SplitContainerTriggersTab.Panel1.Enabled = isConn
            SplitContainerConditionsTab.Panel1.Enabled = isConn
            SplitContainerActionsTab.Panel1.Enabled = isConn
            SplitContainerEventsTab.Panel1.Enabled = isConn

            lastConnected = isConn
            ' LightYellow marks edit mode and White marks view mode. The same colour goes into
            ' each existing cell and into each grid's DefaultCellStyle.
            Dim dColor As Color = Color.White
            If isConn Then dColor = Color.LightYellow

            ' Each cell is set explicitly because a colour already set on a cell's Style overrides
            ' DefaultCellStyle. Setting only the default would leave cells coloured by an earlier
            ' switch unchanged.
            For i As Integer = 0 To datagridTriggers.Rows.Count - 1
                For j As Integer = 0 To datagridTriggers.Rows(0).Cells.Count - 1
                    datagridTriggers.Rows(i).Cells(j).Style.BackColor = dColor
                Next
            Next

            For i As Integer = 0 To datagridConditions.Rows.Count - 1
                For j As Integer = 0 To datagridConditions.Rows(0).Cells.Count - 1
                    datagridConditions.Rows(i).Cells(j).Style.BackColor = dColor
                Next
            Next

            For i As Integer = 0 To datagridActions.Rows.Count - 1
                For j As Integer = 0 To datagridActions.Rows(0).Cells.Count - 1
                    datagridActions.Rows(i).Cells(j).Style.BackColor = dColor
                Next
            Next


            For i As Integer = 0 To datagridEvents.Rows.Count - 1
                For j As Integer = 0 To datagridEvents.Rows(0).Cells.Count - 1
                    datagridEvents.Rows(i).Cells(j).Style.BackColor = dColor
                Next
            Next
            ' Rows added later by the Update methods get no cell-level colour of their own, so
            ' they take these default colours.
            datagridTriggers.DefaultCellStyle.BackColor = dColor
            datagridConditions.DefaultCellStyle.BackColor = dColor
            datagridActions.DefaultCellStyle.BackColor = dColor
            datagridEvents.DefaultCellStyle.BackColor = dColor
            ' The edit and add buttons on each tab are shown only while editing is allowed.
            btnEditTrigger.Visible = isConn
            btnAddTrigger.Visible = isConn
            btnEditCondition.Visible = isConn
            btnAddCondition.Visible = isConn
            btnEditAction.Visible = isConn
            btnAddAction.Visible = isConn
            btnEditEvent.Visible = isConn
            btnAddEvent.Visible = isConn
        End If
    End Sub

#Region "Triggers"
    ''' <summary>
    ''' With no trigger type selected, the first type is chosen and the GPIO panel is brought to the
    ''' front. The condition/event list is then rebuilt for the current selection.
    ''' </summary>
    Private Sub GoToPageTriggers()
        If lbTriggerType.SelectedIndex < 0 Then
            lbTriggerType.SelectedIndex = 0
            PanelTrigGPIO.BringToFront()
        End If
        UpdateConditionsAndEventsInTriggersList()

        ' PanelEditMode is one control, and each GoToPage method reparents it, so it appears only
        ' in the tab last entered.
        PanelEditMode.Parent = SplitContainerTriggers.Panel2

    End Sub

#End Region

#Region "Conditions"

    Private Sub GoToPageConditions()
        ' An empty trigger list gets a disabled "None" placeholder. UpdateTriggersOnPanel clears
        ' lbTAvailable and refills it with real entries on the next rebuild.
        If lbTAvailable.Items.Count = 0 Then
            lbTAvailable.Items.Add("None")
            lbTAvailable.Enabled = False
        Else
            lbTAvailable.ClearSelected()

            lbTAvailable.Enabled = True
        End If

        PanelEditMode.Parent = SplitContainerConditions.Panel2
    End Sub

    ''' <summary>
    ''' One handler serves the expression text box and six buttons, and sender decides what to
    ''' insert at the caret. Setting txtExprBuilding.Text raises TextChanged again and re-enters
    ''' here with the text box as sender. That call matches no branch, so it only recomputes the
    ''' remaining size and the validity colour.
    ''' </summary>
    Private Sub EditExpresion(ByVal sender As Object, _
      ByVal e As System.EventArgs) Handles txtExprBuilding.TextChanged, _
       btnExprReset.Click, btnExprAddNOT.Click, btnExprAddTrigg.Click, _
       btnExprAddAND.Click, btnExprAddOR.Click, btnExprAddBRACKET.Click
        Dim str As String = ""
        Dim Start As Integer = txtExprBuilding.SelectionStart
        Dim AfterInsertionPosition As Integer

        If (sender.Equals(btnExprAddTrigg)) Then
            ' A trigger is inserted only when the list has items and one is selected. Otherwise
            ' str stays empty and nothing is inserted.
            If lbTAvailable.Items.Count > 0 And lbTAvailable.SelectedItems.Count > 0 Then
                ' Only the first three characters of the item are used, which is the code at the
                ' start of the "code: name" entries built in UpdateTriggersOnPanel. A code "G05"
                ' becomes " G05 ".
                str = " " & lbTAvailable.SelectedItem.ToString.Substring(0, 3) & " "
                AfterInsertionPosition = Start + str.Length
            End If
        ElseIf (sender.Equals(btnExprAddAND)) Then
            str = " AND "
            AfterInsertionPosition = Start + str.Length
        ElseIf (sender.Equals(btnExprAddOR)) Then
            str = " OR "
            AfterInsertionPosition = Start + str.Length
        ElseIf (sender.Equals(btnExprAddNOT)) Then
            str = " NOT "
            AfterInsertionPosition = Start + str.Length
        ElseIf (sender.Equals(btnExprAddBRACKET)) Then
            ' The string " (  ) " has length 6, so the caret goes to Start+3, between the two
            ' inner spaces, ready for the bracketed content.
            str = " (  ) "
            AfterInsertionPosition = Start + str.Length - 3
        ElseIf (sender.Equals(btnExprReset)) Then
            ' Clearing the text raises TextChanged, and str stays empty, so execution falls
            ' through to the size and validity checks on the empty text.
            txtExprBuilding.Text = ""
        End If

        If str.Length > 0 Then
            ' The string is inserted at SelectionStart without replacing any selected text.
            ' Assigning Text moves the caret, so it is put back after the inserted piece.
            txtExprBuilding.Text = txtExprBuilding.Text.Insert(Start, str)
            txtExprBuilding.SelectionStart = AfterInsertionPosition
        End If

        'Update Expresion remaining size
        txtExprRemainingSize.Text = (64 - ConvertText2Cond(txtExprBuilding.Text).Length).ToString


        ' The remaining size two lines above is 64 minus the length of ConvertText2Cond's result,
        ' so the limit counts the converted form, not the visible text. A result of length 70
        ' shows "-6". The same conversion is checked here, and an invalid expression turns the
        ' text red.
        If neo.fCheckValidCondition(ConvertText2Cond(txtExprBuilding.Text), False) Then
            'valid expresion
            txtExprBuilding.ForeColor = Color.Black

        Else
            txtExprBuilding.ForeColor = Color.Red
        End If

    End Sub


#End Region


#Region "Messages Tab"


    Private Sub UpdateMessagesOnPanel()
        ' The selected index is saved before the list is cleared and restored at the end only if
        ' it still falls within the new item count.
        Dim p As Integer = cbMsgAvailable.SelectedIndex
        cbMsgAvailable.Items.Clear()

        ' When etxFwVer is 125 or more, " EM " and " AL " take indexes 0 and 1, and every audio
        ' record entry moves down by two.
        If neo.NeoConfig.deviceInfo.etxFwVer >= 125 Then
            cbMsgAvailable.Items.Add(" EM ")
            cbMsgAvailable.Items.Add(" AL ")
        End If


        If (Not neo.NeoConfig.audioRecords Is Nothing) AndAlso (neo.NeoConfig.audioRecords.Length > 0) Then
            For Each g As NEO240EN.sT_AUDIO_RECORD In neo.NeoConfig.audioRecords
                ' A record is listed only when both id and name are set, as " id : name". Records
                ' missing either are skipped, so list positions need not match array positions.
                If Not g.id Is Nothing And Not g.name Is Nothing Then
                    cbMsgAvailable.Items.Add(" " + g.id + " : " + g.name)
                End If
            Next

            If cbMsgAvailable.SelectedIndex >= cbMsgAvailable.Items.Count Then
                cbMsgAvailable.SelectedIndex = 0
            End If

        End If
        ' If the old index is now out of range, the list is left with no selection, because
        ' Items.Clear resets SelectedIndex to -1.
        If p >= 0 AndAlso p < cbMsgAvailable.Items.Count Then cbMsgAvailable.SelectedIndex = p
    End Sub
#End Region

#Region "Triggers Tab"
    ''' <summary>
    ''' lbTrigGPIO ends up holding the fixed trigger codes G01–G14 and G20–G28 that no installed
    ''' trigger already uses. The grid and lbTAvailable show the installed triggers in array order.
    ''' </summary>
    Private Sub UpdateTriggersOnPanel()
        Dim isListed As Boolean
        'Config de NEO leida exitosamente.
        Dim array As New ArrayList

        lbTrigGPIO.Items.Clear()
        lbTAvailable.ClearSelected()
        lbTAvailable.Items.Clear()

        For j As Byte = 1 To 14
            array.Add("   G" & j.ToString("00") & ": GPIO Input #" + j.ToString("00"))
        Next

        For Each e As Object In array

            isListed = True
            If (Not neo.NeoConfig.events.tInstalled Is Nothing) Then
                For Each g As NEO240EN.sT_TRIGGER In neo.NeoConfig.events.tInstalled
                    ' Each entry is trimmed and cut to its first three characters before the
                    ' comparison, so "   G03: GPIO Input #03" matches an installed trigger whose
                    ' code is "G03" and is left out.
                    If e.ToString.Trim.Substring(0, 3) = g.code Then
                        isListed = False
                        Exit For
                    End If
                Next
            End If

            If isListed Then lbTrigGPIO.Items.Add(e)
        Next


        array.Clear()
        array.Add("   G" & 20.ToString("00") & ": ECI General Input")

        For j As Byte = 21 To 28
            ' For j from 21 to 28, the entry label subtracts 20, so G21 is "ECI Zonal Input #01"
            ' and G28 is "#08".
            array.Add("   G" & j.ToString("00") & ": ECI Zonal Input #" + (j - 20).ToString("00"))
        Next


        For Each e As Object In array
            isListed = True
            If (Not neo.NeoConfig.events.tInstalled Is Nothing) Then
                For Each g As NEO240EN.sT_TRIGGER In neo.NeoConfig.events.tInstalled
                    If e.ToString.Trim.Substring(0, 3) = g.code Then
                        isListed = False
                        Exit For
                    End If
                Next
            End If
            If isListed Then lbTrigGPIO.Items.Add(e)
        Next


        ' When every code is installed, the list shows a disabled "None" placeholder instead of
        ' being empty.
        If lbTrigGPIO.Items.Count <= 0 Then
            lbTrigGPIO.Items.Add("None")
            lbTrigGPIO.Enabled = False
        Else
            lbTrigGPIO.Enabled = True
        End If

        If (Not neo.NeoConfig.events.tInstalled Is Nothing) Then

            ' The grid grows by adding only the missing rows. To shrink it, all rows are cleared
            ' and re-added: with 5 rows and 3 triggers, the grid is cleared and 3 rows are added.
            ' Every row is then overwritten by SetValues.
            If datagridTriggers.RowCount < neo.NeoConfig.events.tInstalled.Length Then
                datagridTriggers.Rows.Add(neo.NeoConfig.events.tInstalled.Length - datagridTriggers.RowCount)
            ElseIf datagridTriggers.RowCount > neo.NeoConfig.events.tInstalled.Length Then
                datagridTriggers.Rows.Clear()
                If (neo.NeoConfig.events.tInstalled.Length > 0) Then
                    datagridTriggers.Rows.Add(neo.NeoConfig.events.tInstalled.Length)
                End If
            End If

            Dim rowNum As UInt16 = 0
            Dim decTrig As Object

            For Each g As NEO240EN.sT_TRIGGER In neo.NeoConfig.events.tInstalled
                ' The decoder returns an untyped object whose info member is read late-bound. A
                ' Nothing result is shown as "none".
                decTrig = NEO240EN.fDecodeTrigger(g)
                Dim trigInfo As String

                If Not decTrig Is Nothing Then
                    trigInfo = decTrig.info
                Else
                    trigInfo = "none"
                End If

                ' Values go in column order: id, code, in_use, name, desc, decoded info.
                datagridTriggers.Rows(rowNum).SetValues( _
                   g.id, _
                   g.code, _
                   g.in_use, _
                   g.name, _
                   g.desc, _
                   trigInfo)

                ' lbTAvailable is refilled in the same order as the grid rows, in the "code: name"
                ' form that EditExpresion reads.
                lbTAvailable.Items.Add(g.code & ": " & g.name)
                rowNum += 1
            Next

            tChanged = False

        Else
            ' With no installed triggers, the grid is emptied and lbTAvailable stays empty from
            ' the clear above, while lbTrigGPIO holds all 23 fixed codes.
            datagridTriggers.Rows.Clear()

        End If
    End Sub

    ''' <summary>
    ''' The list is cleared first, so it ends up empty (with a blank label) unless the triggers tab
    ''' is showing, a trigger type is selected and neo is connected.
    ''' </summary>
    Private Sub UpdateConditionsAndEventsInTriggersList()
        lbTrigCondOrEvent.Items.Clear()
        labelConditionEventsForTrigger.Text = " "

        If TabControl1.SelectedTab.Equals(TabPageTrig) Then
            If lbTriggerType.SelectedIndex >= 0 Then
                If Not neo Is Nothing Then
                    If neo.Connected Then
                        ' The type is chosen by the second character of the trimmed, upper-cased
                        ' item. "C" lists conditions and "E" lists events, and any other letter
                        ' leaves the list empty.
                        If lbTriggerType.SelectedItem.ToString.Trim.ToUpper.Substring(1, 1) = "C" Then
                            labelConditionEventsForTrigger.Text = "Available Conditions"

                            If Not neo.NeoConfig.events.cInstalled Is Nothing Then
                                lbTrigCondOrEvent.Enabled = True
                                For Each c As NEO240EN.sT_CONDITION In neo.NeoConfig.events.cInstalled
                                    ' Ids are padded to two digits, so id 3 named "X" shows as
                                    ' "03: X".
                                    lbTrigCondOrEvent.Items.Add(c.id.ToString("00") & ": " & c.name)
                                Next
                            Else
                                lbTrigCondOrEvent.Items.Add("No conditions available")
                                lbTrigCondOrEvent.Enabled = False
                            End If

                        ElseIf lbTriggerType.SelectedItem.ToString.Trim.ToUpper.Substring(1, 1) = "E" Then
                            labelConditionEventsForTrigger.Text = "Available Events"
                            If Not neo.NeoConfig.events.eInstalled Is Nothing Then
                                lbTrigCondOrEvent.Enabled = True
                                For Each c As NEO240EN.sT_EVENT In neo.NeoConfig.events.eInstalled
                                    lbTrigCondOrEvent.Items.Add(c.id.ToString("00") & ": " & c.name)
                                Next
                            Else
                                lbTrigCondOrEvent.Items.Add("No events available")
                                lbTrigCondOrEvent.Enabled = False
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "Conditions Tab"
    Private Sub UpdateConditionsOnPanel()
        ' Both selections are saved because both lists are rebuilt below, each starting with a "<
        ' select one >" placeholder at index 0.
        Dim p1 As Integer = cbInConditions.SelectedIndex
        Dim p2 As Integer = cbOutConditions.SelectedIndex

        cbInConditions.Items.Clear()
        cbInConditions.Items.Add("< select one >")

        cbOutConditions.Items.Clear()
        cbOutConditions.Items.Add("< select one >")

        If (Not neo.NeoConfig.events.cInstalled Is Nothing) Then
            Dim rowNum As UInt16 = 0

            If datagridConditions.RowCount < neo.NeoConfig.events.cInstalled.Length Then
                datagridConditions.Rows.Add(neo.NeoConfig.events.cInstalled.Length - datagridConditions.RowCount)
            ElseIf datagridConditions.RowCount > neo.NeoConfig.events.cInstalled.Length Then
                datagridConditions.Rows.Clear()
                If (neo.NeoConfig.events.cInstalled.Length > 0) Then
                    datagridConditions.Rows.Add(neo.NeoConfig.events.cInstalled.Length)
                End If
            End If

            For Each c As NEO240EN.sT_CONDITION In neo.NeoConfig.events.cInstalled
                Dim enTxt As String
                If c.enabled = True Then
                    enTxt = "Yes"
                Else
                    enTxt = "No"
                End If

                ' The stored expression is shown as text through ConvertCond2Text, and enabled is
                ' shown as Yes/No.
                datagridConditions.Rows(rowNum).SetValues( _
                   c.id.ToString("00"), _
                c.in_use, _
                   enTxt, _
                   ConvertCond2Text(c.expr), _
                   c.name, _
                                    c.desc)

                cbInConditions.Items.Add(c.id.ToString("00") & ": " & c.name & " (" & c.desc & ")")
                cbOutConditions.Items.Add(c.id.ToString("00") & ": " & c.name & " (" & c.desc & ")")

                rowNum += 1
            Next

            ' A saved index still in range is restored. Otherwise the selection falls back to the
            ' placeholder at index 0. Without installed conditions, neither branch runs and both
            ' lists hold only the placeholder with no selection.
            If p1 < cbInConditions.Items.Count And p1 >= 0 Then
                cbInConditions.SelectedIndex = p1
            Else
                cbInConditions.SelectedIndex = 0
            End If

            If p2 < cbOutConditions.Items.Count And p2 >= 0 Then
                cbOutConditions.SelectedIndex = p2
            Else
                cbOutConditions.SelectedIndex = 0
            End If

        Else
            datagridConditions.Rows.Clear()
        End If

        ' The trigger tab's list is refreshed here because it may be listing conditions that were
        ' just reloaded.
        UpdateConditionsAndEventsInTriggersList()

    End Sub
#End Region

#Region "Actions Tab"
    Private Sub UpdateActionsOnPanel()
        ' A missing selection counts as index 0, so once items exist, the first one is selected at
        ' the end.
        Dim ind As Integer = cbAAvailable.SelectedIndex
        If ind < 0 Then ind = 0

        cbAAvailable.Items.Clear()

        If neo.NeoConfig.events.aInstalled Is Nothing Then
            datagridActions.Rows.Clear()
            Exit Sub
        End If


        ' Entries are numbered by position from 01, not by the action's id, while the grid below
        ' shows c.id.
        For i As Integer = 1 To neo.NeoConfig.events.aInstalled.Count
            cbAAvailable.Items.Add(i.ToString("00") & ": " & neo.NeoConfig.events.aInstalled(i - 1).name)
        Next

        If datagridActions.RowCount < neo.NeoConfig.events.aInstalled.Length Then
            datagridActions.Rows.Add(neo.NeoConfig.events.aInstalled.Length - datagridActions.RowCount)
        ElseIf datagridActions.RowCount > neo.NeoConfig.events.aInstalled.Length Then
            datagridActions.Rows.Clear()
            If (neo.NeoConfig.events.aInstalled.Length > 0) Then
                datagridActions.Rows.Add(neo.NeoConfig.events.aInstalled.Length)
            End If
        End If

        Dim decTrig As Object
        Dim rowNum As UInt16 = 0

        For Each c As NEO240EN.sT_ACTION In neo.NeoConfig.events.aInstalled

            ' The third column is always "...". A decoder result of Nothing shows "<no data>" in
            ' place of the info text.
            decTrig = NEO240EN.fDecodeAction(c)

            If decTrig Is Nothing Then
                datagridActions.Rows(rowNum).SetValues( _
                      c.id.ToString("00"), _
                       c.in_use, _
                       "...", _
                       c.name, _
                       c.desc, _
                       "<no data>")
            Else
                datagridActions.Rows(rowNum).SetValues( _
                    c.id.ToString("00"), _
                    c.in_use, _
                    "...", _
                    c.name, _
                    c.desc, _
                    decTrig.info)
            End If
            rowNum += 1
        Next

        ' lbOtherActions is rebuilt only when its item count differs from the number of installed
        ' actions. With the same count, its existing "Action id" entries and selection are kept.
        If Not lbOtherActions.Items.Count = neo.NeoConfig.events.aInstalled.Length Then
            lbOtherActions.Items.Clear()
            lbOtherActions.ClearSelected()
            For Each action As NEO240EN.sT_ACTION In neo.NeoConfig.events.aInstalled
                lbOtherActions.Items.Add("Action " + action.id.ToString)
            Next
        End If

        ' The saved index falls back to 0 when the rebuilt list is shorter than before.
        If ind >= cbAAvailable.Items.Count Then
            ind = 0
        End If

        If cbAAvailable.Items.Count > 0 Then
            cbAAvailable.SelectedIndex = ind
        End If

    End Sub
#End Region

#Region "Events Tab"

    Private Sub UpdateEventsOnPanel()
        Dim sRetType As String = "Unknown"
        Dim sExeMode As String = "Unknown"
        Dim str As String = ""
        Dim strRep As String = ""
        Dim strUndoChanges As String = ""
        Dim vaChanges As String = ""
        Dim evacSequence As String = ""
        Dim strMinSec As String = ""
        Dim rememberTrig As String = ""

        ' A Nothing or empty event list clears the grid and returns early, which also skips the
        ' trigger-list refresh at the end of this method.
        If neo.NeoConfig.events.eInstalled Is Nothing Then
            datagridEvents.Rows.Clear()
            Exit Sub
        End If

        If neo.NeoConfig.events.eInstalled.Count = 0 Then
            datagridEvents.Rows.Clear()
            Exit Sub
        End If

        ' The grid is resized the same way as the other grids: grow by the difference, or clear
        ' and re-add to shrink.
        If datagridEvents.RowCount < neo.NeoConfig.events.eInstalled.Count Then
            datagridEvents.Rows.Add(neo.NeoConfig.events.eInstalled.Count - datagridEvents.RowCount)
        ElseIf datagridEvents.RowCount > neo.NeoConfig.events.eInstalled.Count Then
            datagridEvents.Rows.Clear()
            If (neo.NeoConfig.events.eInstalled.Count > 0) Then
                datagridEvents.Rows.Add(neo.NeoConfig.events.eInstalled.Count)
            End If
        End If

        Dim rowNum As UInt16 = 0
        For Each c As NEO240EN.sT_EVENT In neo.NeoConfig.events.eInstalled
            ' sRetType is reset on each pass, so a ret other than 1, 2 or 3 shows "Unknown"
            ' instead of the previous event's type.
            sRetType = "Unknown"
            If c.ret = 1 Then sRetType = "Single"
            If c.ret = 2 Then sRetType = "In-out"
            If c.ret = 3 Then sRetType = "Action"

            If c.partialEvent = True Then
                sExeMode = "Partial"
            Else
                sExeMode = "Full"
            End If

            If c.undoChanges = True Then
                strUndoChanges = "Yes"
            Else
                strUndoChanges = "No"
            End If

            If c.vaEvent = True Then
                vaChanges = "Yes"
            Else
                vaChanges = "No"
            End If

            If c.evacSequence = True Then
                evacSequence = "Yes"
            Else
                evacSequence = "No"
            End If

            If c.rememberTrig = True Then
                rememberTrig = "Yes"
            Else
                rememberTrig = "No"
            End If

            ' A repetitions value of 0 is shown as "Loop". Any other value is shown as its number.
            If c.repetitions = 0 Then
                strRep = "Loop"
            Else
                strRep = c.repetitions.ToString
            End If

            If c.enabled = True Then
                str = "Yes"
            Else
                str = "No"
            End If

            Dim strActions As String = ""

            ' Each action id is padded to two digits and followed by two spaces, so ids 3 and 12
            ' become "03  12  ".
            For Each i As Byte In c.actions
                strActions += i.ToString("00") + "  "
            Next

            ' The timeout is shown as minutes:seconds, each padded to two digits, so 5 and 7 give
            ' "05:07".
            strMinSec = c.to_min.ToString("00") + ":" + c.to_sec.ToString("00")

            ' The 19 values must stay in grid column order, from id through desc.
            datagridEvents.Rows(rowNum).SetValues(c.id, _
                   c.uiid, _
                   c.in_use, _
                   str, _
                   c.prio, _
                   c.cond_in, _
                   c.cond_out, _
                   strActions, _
                  sExeMode, _
                  sRetType, _
                  strRep, _
                  strUndoChanges, _
                  rememberTrig, _
                  vaChanges, _
                  evacSequence, _
                  strMinSec, _
                  c.lastExecution.ToString, _
                  c.name, _
                  c.desc)
            rowNum += 1
        Next

        UpdateConditionsAndEventsInTriggersList()

    End Sub

    Private Sub GoToPageActions()
        'Called when the focus goes to actions tab
        If lbAAvailable.SelectedIndex < 0 Then
            lbAAvailable.SelectedIndex = 0
        End If
        ' Setting Checked to False and then to True raises CheckedChanged even if the button was
        ' already checked, so its handlers run on every visit to the tab.
        rbOp2Zone.Checked = False
        rbOp2Zone.Checked = True

        PanelEditMode.Parent = SplitContainerActions.Panel2

    End Sub

    Private Sub GoToPageEvents()
        ' Each list gets its first item only when it has items and nothing is selected. For the
        ' two condition lists, that first item is the "< select one >" placeholder.
        If cbInConditions.Items.Count > 0 And cbInConditions.SelectedIndex < 0 Then
            cbInConditions.SelectedIndex = 0
        End If

        If cbOutConditions.Items.Count > 0 And cbOutConditions.SelectedIndex < 0 Then
            cbOutConditions.SelectedIndex = 0
        End If

        If cbEventRetType.Items.Count > 0 And cbEventRetType.SelectedIndex < 0 Then
            cbEventRetType.SelectedIndex = 0
        End If

        If cbEventExeMode.Items.Count > 0 And cbEventExeMode.SelectedIndex < 0 Then
            cbEventExeMode.SelectedIndex = 0
        End If
        If cbAAvailable.Items.Count > 0 And cbAAvailable.SelectedIndex < 0 Then
            cbAAvailable.SelectedIndex = 0
        End If

        ' PanelEditMode moves into the events tab, following the same reparenting used by the
        ' other GoToPage methods.
        PanelEditMode.Parent = SplitContainerEvents.Panel2
    End Sub

#End Region
End Class
