' Loads one installed trigger or condition from neo.NeoConfig.events into the form's controls so
' it can be edited, looking it up by a 1-based id. A trigger is decoded by NEO240EN.fDecodeTrigger
' into a late-bound object. The first character of its code picks both the matching entry in
' lbTriggerType and the Select Case branch that fills the type-specific controls. Each branch sets
' flag, and the name and description are copied only when flag ends True. Both functions return
' False on a missing array, an out-of-range id or any runtime error.
Imports MELDAREL.Device
Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

    '***************************************************
    ' Loads in the form the elements of the trigger
    ' to edit it
    '***************************************************
    Private Function GetTriggerToEdit(ByVal id As UInt16) As Boolean

        ' Any runtime error, such as an index outside a list box's range or an impossible
        ' DateTime, jumps to ErrorProc and returns False. Controls already changed before the
        ' error keep their new values.
        On Error GoTo ErrorProc

        ' Declared as Object, so .code, .name and the assignments into the NEO240EN structures
        ' below are resolved at run time.
        Dim decodedEvent As Object
        Dim decodedCode As String
        Dim listIndex As Integer
        Dim i As Integer
        Dim flag As Boolean

        ' A value of -1 means no matching list entry has been found yet. flag stays False unless a
        ' branch accepts the trigger.
        listIndex = -1
        flag = False

        If neo.NeoConfig.events.tInstalled Is Nothing Then Return False

        ' The id is 1-based: id 3 reads tInstalled(2), and id 0 or any id past the array length
        ' returns False.
        If id < 1 Or id > neo.NeoConfig.events.tInstalled.Length Then
            Return False
        End If

        'decode event
        decodedEvent = NEO240EN.fDecodeTrigger(neo.NeoConfig.events.tInstalled(id - 1))

        'here we determine which type of event code it is, we find the type of event in the listbox
        If decodedEvent.code(0) = "V"c Then
            ' The variant codes 'V', 'r' and 'a' share the list entries of E, R and A.
            decodedCode = "[E]"
        ElseIf decodedEvent.code(0) = "r"c Then
            decodedCode = "[R]"
        ElseIf decodedEvent.code(0) = "a"c Then
            decodedCode = "[A]"
        Else

            ' Any other code character c is wrapped as "[c]", so 'G' searches for "[G]".
            decodedCode = "[" + decodedEvent.code(0) + "]"
        End If


        ' The first item whose text contains the tag wins. If none matches, the function returns
        ' False before any control is touched.
        For i = 0 To lbTriggerType.Items.Count - 1
            If lbTriggerType.Items(i).ToString().Contains(decodedCode) Then
                listIndex = i
                Exit For
            End If
        Next

        If (listIndex < 0) Then Return False

        'set the Type of trigger
        lbTriggerType.SelectedIndex = listIndex

        'parse the data according to the type of trigger

        Select Case (decodedEvent.code(0))
            ' Branches switch on the raw code character, so variant codes need their own labels
            ' here, as in "E"c, "V"c.
            Case "G"c 'GPI
                Dim gp As NEO240EN.sT_Trigger_GPIO
                gp = decodedEvent
                listIndex = -1
                ' The GPIO list is searched for an item whose text contains the trigger's code.
                For i = 0 To lbTrigGPIO.Items.Count - 1
                    If lbTrigGPIO.Items(i).ToString().Contains(gp.code) Then
                        listIndex = i
                        Exit For
                    End If
                Next
                ' An installed input is not offered for a new trigger: it is listed again to be read.
                If listIndex < 0 Then listIndex = lbTrigGPIO.Items.Add("   " & gp.code & ": " & gp.info)

                If listIndex >= 0 Then
                    flag = True
                    lbTrigGPIO.SelectedIndex = listIndex
                Else
                    flag = 0
                End If

            Case "I"c 'INPUT
                Dim inp As NEO240EN.sT_Trigger_INPUT

                inp = decodedEvent
                domTrigInpuntSource.SelectedIndex = inp.inputNum
                numTrigInputLevel.Value = inp.level
                flag = True
            Case "D"c 'DATE
                Dim dat As NEO240EN.sT_Trigger_DATE
                Dim day, month, year As Integer
                dat = decodedEvent
                flag = True

                Select Case dat.subType

                    ' In a single date, a zero year, month or day acts as a wildcard. It ticks the
                    ' matching Ignore box and is replaced by today's part only for the calendar.
                    ' For example, startY 0, startM 5, startD 12 shows 12 May of the current year
                    ' with Ignore Year checked.
                    Case AscW("S") 'single or any (instantaneous)
                        rbTrigDateSingle.Checked = True
                        checkIgnoreYear.Checked = dat.startY = 0
                        checkIgnoreMonth.Checked = dat.startM = 0
                        checkIgnoreDay.Checked = dat.startD = 0
                        day = dat.startD
                        month = dat.startM
                        year = dat.startY
                        If day = 0 Then day = DateTime.Now.Day
                        If month = 0 Then month = DateTime.Now.Month
                        If year = 0 Then year = DateTime.Now.Year
                        Me.MonthCalendar1.SetDate(New DateTime(year, month, day))
                    ' Both dates are built directly, so a zero or impossible part makes New
                    ' DateTime throw and the function returns False through ErrorProc.
                    Case AscW("P") 'period
                        rbTrigDatePeriod.Checked = True
                        DateTimePickerStart.Value = New DateTime(dat.startY, dat.startM, dat.startD)
                        DateTimePickerFinish.Value = New DateTime(dat.finishY, dat.finishM, dat.finishD)
                    ' Each stored byte is used directly as an index into lbDaysOfTheWeek. A
                    ' missing dow array leaves the trigger rejected.
                    Case AscW("W") 'days of the week
                        rbTrigDateDayOfTheWeek.Checked = True
                        lbDaysOfTheWeek.ClearSelected()
                        If dat.dow IsNot Nothing Then
                            For Each w As Byte In dat.dow
                                lbDaysOfTheWeek.SetSelected(w, True)
                            Next
                        Else
                            flag = False
                        End If
                End Select


            Case "T"c 'TIME
                Dim tim As NEO240EN.sT_Trigger_TIME
                tim = decodedEvent
                flag = True
                ' Identical start and finish times mean a single instant; any difference means a
                ' period.
                If tim.finishH = tim.startH And tim.finishM = tim.startM And tim.finishS = tim.startS Then
                    'single instant
                    rbTrigTimeSingle.Checked = True
                Else
                    rbTrigTimePeriod.Checked = True

                End If

                ' All six numeric boxes are filled in both cases, so the finish fields equal the
                ' start fields for a single instant.
                numTimeStartHour.Value = tim.startH
                numTimeStartMin.Value = tim.startM
                numTimeStartSec.Value = tim.startS
                numTimeFinishHour.Value = tim.finishH
                numTimeFinishMin.Value = tim.finishM
                numTimeFinishSec.Value = tim.finishS

            Case "E"c, "V"c 'EVENT
                Dim eve As NEO240EN.sT_Trigger_EVENT
                eve = decodedEvent
                Dim a As Byte
                ' The activation must convert to a Byte. Otherwise Exit Function returns the
                ' Boolean default, False. The stored value is 1-based, so activation 2 selects
                ' index 1.
                If Not Byte.TryParse(CByte(eve.activation), a) Then
                    flag = False
                    Exit Function
                End If
                lbTrigEventActivations.SelectedIndex = a - 1
                ' eventId is 1-based and must fall within lbTrigCondOrEvent, so eventId 4 selects
                ' index 3.
                If eve.eventId > 0 And eve.eventId <= lbTrigCondOrEvent.Items.Count Then
                    lbTrigCondOrEvent.SelectedIndex = eve.eventId - 1
                    flag = True
                Else
                    flag = False
                End If

            Case "U"c 'UDP
                Dim udp As NEO240EN.sT_Trigger_COMMAND_UDP
                udp = decodedEvent
                ' A text command must be non-empty. A binary command is shown in HEX mode instead.
                If udp.is_text_cmd Then
                    If udp.cmd_text Is Nothing Then
                        flag = False
                    ElseIf udp.cmd_text.Length < 1 Then
                        flag = False
                    Else
                        flag = True
                        rbTrigCmdTypeASCII.Checked = True
                        txtTrigCommand.Text = udp.cmd_text
                    End If
                Else
                    If udp.cmd_bin Is Nothing Then
                        flag = False
                    ElseIf udp.cmd_bin.Length < 1 Then
                        flag = False
                    Else
                        flag = True
                        rbTrigCmdTypeHEX.Checked = True
                        txtTrigCommand.Text = String.Empty
                        ' Each byte becomes two uppercase hex digits plus a space, so {&H0A, &HFF}
                        ' shows as "0A FF " with a trailing space.
                        For Each b As Byte In udp.cmd_bin
                            txtTrigCommand.Text += b.ToString("X2") + " "
                        Next
                    End If
                End If
            Case "R"c, "r"c 'RS485
                Dim rs As NEO240EN.sT_Trigger_COMMAND_RS485
                rs = decodedEvent
                ' 'R' selects the PA radio button and 'r' the VA one. The command is then handled
                ' exactly as in the UDP branch.
                If rs.code(0) = "R"c Then
                    rb485PA.Checked = True
                Else
                    rb485VA.Checked = True
                End If
                If rs.is_text_cmd Then
                    If rs.cmd_text Is Nothing Then
                        flag = False
                    ElseIf rs.cmd_text.Length < 1 Then
                        flag = False
                    Else
                        flag = True
                        rbTrigCmdTypeASCII.Checked = True
                        txtTrigCommand.Text = rs.cmd_text
                    End If
                Else
                    If rs.cmd_bin Is Nothing Then
                        flag = False
                    ElseIf rs.cmd_bin.Length < 1 Then
                        flag = False
                    Else
                        flag = True
                        rbTrigCmdTypeHEX.Checked = True
                        txtTrigCommand.Text = String.Empty
                        For Each b As Byte In rs.cmd_bin
                            txtTrigCommand.Text += b.ToString("X2") + " "
                        Next
                    End If
                End If
            Case "C"c 'CONDITION
                Dim cnd As NEO240EN.sT_Trigger_CONDITION
                cnd = decodedEvent
                ' condId is 1-based and must fall within lbTrigCondOrEvent.
                If cnd.condId > 0 And cnd.condId <= lbTrigCondOrEvent.Items.Count Then
                    flag = True
                    lbTrigCondOrEvent.SelectedIndex = cnd.condId - 1
                Else
                    flag = False
                End If
            Case "A"c, "a"c 'ACSI
                Dim acsi As NEO240EN.sT_Trigger_ACSI
                acsi = decodedEvent
                flag = True
                ' The type goes through ConvertAcsiTypeToListBoxIndex, while addr and button are
                ' used directly as 0-based indices.
                lbAcsiType.SelectedIndex = ConvertAcsiTypeToListBoxIndex(acsi.type)
                lbAcsiAddr.SelectedIndex = acsi.addr
                lbAcsiButton.SelectedIndex = acsi.button
            Case "S"c 'SYSTEM
                Dim sysEv As NEO240EN.sT_Trigger_SYS
                Dim a, t As Byte
                sysEv = decodedEvent
                ' act and type are both 1-based list positions. Either failing to convert returns
                ' False at once.
                If Not Byte.TryParse(CByte(sysEv.act), a) Then
                    flag = False
                    Return False
                End If
                If Not Byte.TryParse(CByte(sysEv.type), t) Then
                    flag = False
                    Return False
                End If
                listSysTrigEvents.SelectedIndex = a - 1
                listSysTrigType.SelectedIndex = t - 1
                flag = True
            Case "e"c
                Dim eciEvent As NEO240EN.sT_Trigger_ECI
                eciEvent = decodedEvent
                ' Only ECI numbers from 1 to 1024 are accepted. Outside that range flag keeps its
                ' initial False.
                If eciEvent.eciNum >= 1 And eciEvent.eciNum <= 1024 Then
                    numECITrig.Value = eciEvent.eciNum
                    flag = True
                End If
            Case Else
                flag = False
        End Select

        ' When the load fails, the name and description boxes keep their previous text.
        If flag Then
            'set the name and description
            txtTriggerName.Text = decodedEvent.name
            txtTriggerDescr.Text = decodedEvent.desc
        End If

        Return flag

ErrorProc:
        Return False

    End Function


    '***************************************************
    ' Loads in a form the elements of a condition to edit
    ' returns False on a formula syntax or any other error
    '***************************************************
    Private Function GetConditionToEdit(ByVal id As UInt16) As Boolean

        ' An error, for instance a Nothing expr reaching Replace, sends control to ErrorProc and
        ' returns False.
        On Error GoTo ErrorProc

        If neo.NeoConfig.events.cInstalled Is Nothing Then Return False

        ' Same 1-based check as for triggers: id 1 reads cInstalled(0).
        If id < 1 Or id > neo.NeoConfig.events.cInstalled.Length Then
            Return False
        End If

        With (neo.NeoConfig.events.cInstalled(id - 1))
            ' The stored symbols are turned into spaced words, so "A&!B" becomes "A AND NOT B" and
            ' "A|B" becomes "A OR B".
            txtExprBuilding.Text = .expr.Replace("!", "NOT ").Replace("|", " OR ").Replace("&", " AND ")
            txtCondName.Text = .name
            txtCondDescr.Text = .desc
            chkConditionEnabled.Checked = .enabled
        End With

        Return True

ErrorProc:
        Return False

    End Function

End Class
