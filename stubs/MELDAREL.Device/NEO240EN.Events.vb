' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): event manager (triggers, conditions, actions, events).
' The device's event tables are NeoConfig.events; the messages an action plays are NeoConfig.audioRecords.
' Triggers and actions keep their parameters as bytes (type + data); fDecodeTrigger/fDecodeAction read
' them back. The tables are encoded to bytes for the files (export, import, aggregate) and for the
' copy the editor mode keeps, and decoded back: a round trip of this stand-in's own format.
Imports System.IO
Imports System.Text
Imports System.Threading

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Event tables"

        Public Structure sT_TRIGGER
            Dim id As Byte
            ''' <summary>Letter of the type and two digits, e.g. "G01" (GPIO input 1), "U02" (second UDP trigger).</summary>
            Dim code As String
            ''' <summary>True while a condition names this trigger.</summary>
            Dim in_use As Boolean
            ''' <summary>The type letter (AscW of code(0)).</summary>
            Dim type As Byte
            Dim data() As Byte
            Dim name As String
            Dim desc As String
        End Structure

        Public Structure sT_CONDITION
            Dim id As Byte
            ''' <summary>True while an event or a condition trigger uses this condition.</summary>
            Dim in_use As Boolean
            Dim enabled As Boolean
            ''' <summary>Trigger codes joined by &amp; (and), | (or), ! (not) and brackets, e.g. "(G01|U01)&amp;!S01".</summary>
            Dim expr As String
            Dim name As String
            Dim desc As String
        End Structure

        Public Structure sT_ACTION
            Dim id As Byte
            ''' <summary>True while an event or another action uses this action.</summary>
            Dim in_use As Boolean
            Dim type As Byte
            ''' <summary>The action as the fBuildAction… builders encode it: type byte first.</summary>
            Dim data() As Byte
            Dim name As String
            Dim desc As String
        End Structure

        Public Structure sT_EVENT
            Dim id As Byte
            ''' <summary>Unique number of the event; it keeps it when the ids move up after a clear.</summary>
            Dim uiid As UShort
            ''' <summary>True while an event trigger uses this event.</summary>
            Dim in_use As Boolean
            Dim enabled As Boolean
            Dim prio As Byte
            Dim cond_in As Byte
            Dim cond_out As Byte
            ''' <summary>1 single, 2 in-out (ends when cond_out holds), 3 action.</summary>
            Dim ret As Byte
            Dim partialEvent As Boolean
            Dim undoChanges As Boolean
            Dim vaEvent As Boolean
            Dim evacSequence As Boolean
            Dim rememberTrig As Boolean
            ''' <summary>0 = loop.</summary>
            Dim repetitions As Byte
            Dim to_min As Byte
            Dim to_sec As Byte
            Dim actions() As Byte
            Dim lastExecution As Date
            Dim name As String
            Dim desc As String
        End Structure

        Public Structure sNEO240EN_EVENTS_STATUS
            Dim tCount As Integer
            Dim cCount As Integer
            Dim aCount As Integer
            Dim eCount As Integer
            ''' <summary>Events that run as an evacuation sequence.</summary>
            Dim evacCount As Integer
            Dim tInstalled() As sT_TRIGGER
            Dim cInstalled() As sT_CONDITION
            Dim aInstalled() As sT_ACTION
            Dim eInstalled() As sT_EVENT
            ''' <summary>Codes of the triggers active now.</summary>
            Dim tActive() As String
            Dim cActive() As Byte
            Dim eActive() As Byte
            Dim eInExecution() As Byte
        End Structure

        Public Structure sT_AUDIO_RECORD
            ''' <summary>Two digits, "01" first.</summary>
            Dim id As String
            Dim name As String
        End Structure

        Partial Public Class NEO_CONFIG
            Public events As sNEO240EN_EVENTS_STATUS = NewEventTables()
            ''' <summary>The messages recorded on the device (EM and AL are built in and not listed).</summary>
            Public audioRecords() As sT_AUDIO_RECORD = New sT_AUDIO_RECORD() {}
            ''' <summary>While the editor mode is on: the tables as they were on entering it.</summary>
            Friend eventsEditBackup() As Byte
            ''' <summary>Events launched by hand and still running: uiid and start on the device clock.</summary>
            Friend eventsLaunched As New Dictionary(Of UShort, Date)
            ''' <summary>Reads the changed event tables back into the linked drivers (EventsChanged).</summary>
            Friend eventsReadBack As Timer
        End Class

        ''' <summary>The factory tables: empty.</summary>
        Private Shared Function NewEventTables() As sNEO240EN_EVENTS_STATUS
            Dim ev As New sNEO240EN_EVENTS_STATUS With {
                .tInstalled = New sT_TRIGGER() {}, .cInstalled = New sT_CONDITION() {},
                .aInstalled = New sT_ACTION() {}, .eInstalled = New sT_EVENT() {}}
            ClearRuntime(ev)
            Return ev
        End Function

        Private Shared Sub ClearRuntime(ByRef ev As sNEO240EN_EVENTS_STATUS)
            ev.tActive = New String() {}
            ev.cActive = New Byte() {}
            ev.eActive = New Byte() {}
            ev.eInExecution = New Byte() {}
        End Sub

        ''' <summary>Most items of each kind the device keeps when the editor is left.</summary>
        Private Const EVENTS_MAX_ITEMS As Integer = 99
        Private Const CONDITION_MAX_LENGTH As Integer = 64
        Private Const COMMAND_MAX_LENGTH As Integer = 128
        ''' <summary>How long the device takes to report changed event tables back to the driver.</summary>
        Private Const EVENTS_READ_BACK_MS As Integer = 400

#End Region

#Region "Detailed triggers (fDecodeTrigger)"

        Public Structure sT_Trigger_GPIO
            Dim code, name, desc, info As String
        End Structure

        Public Structure sT_Trigger_INPUT
            Dim code, name, desc, info As String
            Dim inputNum As Byte
            ''' <summary>dB: active while the input is above it.</summary>
            Dim level As Short
        End Structure

        Public Structure sT_Trigger_DATE
            Dim code, name, desc, info As String
            ''' <summary>AscW("S") a date (0 in a field: any), "P" a period, "W" days of the week.</summary>
            Dim subType As Byte
            Dim startY As UShort
            Dim startM, startD As Byte
            Dim finishY As UShort
            Dim finishM, finishD As Byte
            ''' <summary>Days of the week, 0 = Sunday.</summary>
            Dim dow() As Byte
        End Structure

        Public Structure sT_Trigger_TIME
            Dim code, name, desc, info As String
            Dim startH, startM, startS As Byte
            ''' <summary>Equal to the start for a single instant.</summary>
            Dim finishH, finishM, finishS As Byte
        End Structure

        Public Structure sT_Trigger_EVENT
            Dim code, name, desc, info As String
            Dim eventId As Byte
            ''' <summary>1 while the event runs, 2 while it does not.</summary>
            Dim activation As Byte
        End Structure

        Public Structure sT_Trigger_COMMAND_UDP
            Dim code, name, desc, info As String
            Dim is_text_cmd As Boolean
            Dim cmd_text As String
            Dim cmd_bin() As Byte
        End Structure

        Public Structure sT_Trigger_COMMAND_RS485
            ''' <summary>"R…" on the PA port, "r…" on the VA port.</summary>
            Dim code, name, desc, info As String
            Dim is_text_cmd As Boolean
            Dim cmd_text As String
            Dim cmd_bin() As Byte
        End Structure

        Public Structure sT_Trigger_CONDITION
            Dim code, name, desc, info As String
            Dim condId As Byte
        End Structure

        Public Structure sT_Trigger_ACSI
            Dim code, name, desc, info As String
            ''' <summary>ACSI system type, 0 any.</summary>
            Dim type As Byte
            ''' <summary>1 to 32, 0 any.</summary>
            Dim addr As Byte
            ''' <summary>1 to 64, 0 any.</summary>
            Dim button As Byte
        End Structure

        Public Structure sT_Trigger_SYS
            Dim code, name, desc, info As String
            ''' <summary>1 while the state is on, 2 while it is off.</summary>
            Dim act As Byte
            ''' <summary>1 emergency, 2 fault, 3 disabled, 4 test mode.</summary>
            Dim type As Byte
        End Structure

        Public Structure sT_Trigger_ECI
            Dim code, name, desc, info As String
            Dim eciNum As UShort
        End Structure

        Private Shared ReadOnly SYS_TRIGGER_STATES() As String = {"emergency", "fault", "disabled", "test mode"}

        ''' <summary>
        ''' The trigger's type letter and data from a detailed trigger (its code, or the type, gives the
        ''' letter); False when a field is out of range. References (conditions, events) are checked by
        ''' the caller against the tables.
        ''' </summary>
        Private Shared Function EncodeTrigger(ByVal trigger As Object, ByRef t As sT_TRIGGER) As Boolean
            Dim ms As New MemoryStream
            Dim w As New BinaryWriter(ms)
            Dim letter As Char
            Dim valid As Boolean = True
            If TypeOf trigger Is sT_Trigger_GPIO Then
                Dim g = DirectCast(trigger, sT_Trigger_GPIO)
                Dim n As Integer
                valid = g.code IsNot Nothing AndAlso g.code.Length = 3 AndAlso g.code(0) = "G"c AndAlso Integer.TryParse(g.code.Substring(1), n) AndAlso
                        ((n >= 1 AndAlso n <= 14) OrElse (n >= 20 AndAlso n <= 28))
                letter = "G"c
            ElseIf TypeOf trigger Is sT_Trigger_INPUT Then
                Dim x = DirectCast(trigger, sT_Trigger_INPUT)
                valid = x.inputNum < 16 AndAlso x.level >= -127 AndAlso x.level <= 0
                w.Write(x.inputNum) : w.Write(x.level)
                letter = "I"c
            ElseIf TypeOf trigger Is sT_Trigger_DATE Then
                Dim x = DirectCast(trigger, sT_Trigger_DATE)
                If x.dow Is Nothing Then x.dow = New Byte() {}
                Select Case x.subType
                    Case AscW("S"c)
                        valid = x.startM <= 12 AndAlso x.startD <= 31 AndAlso x.startY <= 9999 AndAlso
                                (x.startY = 0 OrElse x.startM = 0 OrElse x.startD = 0 OrElse x.startD <= Date.DaysInMonth(x.startY, x.startM))
                    Case AscW("P"c)
                        valid = ValidDate(x.startY, x.startM, x.startD) AndAlso ValidDate(x.finishY, x.finishM, x.finishD) AndAlso
                                New Date(x.startY, x.startM, x.startD) <= New Date(x.finishY, x.finishM, x.finishD)
                    Case AscW("W"c)
                        valid = x.dow.Length > 0 AndAlso x.dow.All(Function(d) d <= 6)
                    Case Else
                        valid = False
                End Select
                w.Write(x.subType) : w.Write(x.startY) : w.Write(x.startM) : w.Write(x.startD)
                w.Write(x.finishY) : w.Write(x.finishM) : w.Write(x.finishD) : WriteBytes(w, x.dow)
                letter = "D"c
            ElseIf TypeOf trigger Is sT_Trigger_TIME Then
                Dim x = DirectCast(trigger, sT_Trigger_TIME)
                valid = x.startH < 24 AndAlso x.startM < 60 AndAlso x.startS < 60 AndAlso x.finishH < 24 AndAlso x.finishM < 60 AndAlso x.finishS < 60
                w.Write(x.startH) : w.Write(x.startM) : w.Write(x.startS) : w.Write(x.finishH) : w.Write(x.finishM) : w.Write(x.finishS)
                letter = "T"c
            ElseIf TypeOf trigger Is sT_Trigger_EVENT Then
                Dim x = DirectCast(trigger, sT_Trigger_EVENT)
                valid = x.eventId >= 1 AndAlso (x.activation = 1 OrElse x.activation = 2)
                w.Write(x.eventId) : w.Write(x.activation)
                letter = If(x.code IsNot Nothing AndAlso x.code.StartsWith("V"), "V"c, "E"c)
            ElseIf TypeOf trigger Is sT_Trigger_COMMAND_UDP Then
                Dim x = DirectCast(trigger, sT_Trigger_COMMAND_UDP)
                valid = WriteCommand(w, x.is_text_cmd, x.cmd_text, x.cmd_bin)
                letter = "U"c
            ElseIf TypeOf trigger Is sT_Trigger_COMMAND_RS485 Then
                Dim x = DirectCast(trigger, sT_Trigger_COMMAND_RS485)
                valid = WriteCommand(w, x.is_text_cmd, x.cmd_text, x.cmd_bin)
                letter = If(x.code IsNot Nothing AndAlso x.code.StartsWith("r"), "r"c, "R"c)
            ElseIf TypeOf trigger Is sT_Trigger_CONDITION Then
                Dim x = DirectCast(trigger, sT_Trigger_CONDITION)
                valid = x.condId >= 1
                w.Write(x.condId)
                letter = "C"c
            ElseIf TypeOf trigger Is sT_Trigger_ACSI Then
                Dim x = DirectCast(trigger, sT_Trigger_ACSI)
                valid = x.type <= 3 AndAlso x.addr <= 32 AndAlso x.button <= 64
                w.Write(x.type) : w.Write(x.addr) : w.Write(x.button)
                letter = If(x.code IsNot Nothing AndAlso x.code.StartsWith("a"), "a"c, "A"c)
            ElseIf TypeOf trigger Is sT_Trigger_SYS Then
                Dim x = DirectCast(trigger, sT_Trigger_SYS)
                valid = (x.act = 1 OrElse x.act = 2) AndAlso x.type >= 1 AndAlso x.type <= SYS_TRIGGER_STATES.Length
                w.Write(x.act) : w.Write(x.type)
                letter = "S"c
            ElseIf TypeOf trigger Is sT_Trigger_ECI Then
                Dim x = DirectCast(trigger, sT_Trigger_ECI)
                valid = x.eciNum >= 1 AndAlso x.eciNum <= 1024
                w.Write(x.eciNum)
                letter = "e"c
            Else
                Return False
            End If
            t.type = CByte(AscW(letter))
            t.code = If(letter = "G"c, CStr(trigger.code), letter.ToString())
            t.data = ms.ToArray()
            t.name = If(CStr(trigger.name), "")
            t.desc = If(CStr(trigger.desc), "")
            Return valid
        End Function

        Private Shared Function ValidDate(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As Boolean
            Return y >= 1 AndAlso y <= 9999 AndAlso m >= 1 AndAlso m <= 12 AndAlso d >= 1 AndAlso d <= Date.DaysInMonth(y, m)
        End Function

        ''' <summary>The trigger with its parameters (a sT_Trigger_… structure), or Nothing when its data can't be read.</summary>
        Public Shared Function fDecodeTrigger(ByVal t As sT_TRIGGER) As Object
            If t.code Is Nothing OrElse t.code.Length = 0 Then Return Nothing
            Try
                Dim r As New BinaryReader(New MemoryStream(If(t.data, New Byte() {})))
                Dim result As Object
                Select Case ChrW(t.type)
                    Case "G"c
                        Dim n As Integer = CInt(t.code.Substring(1))
                        result = New sT_Trigger_GPIO With {.code = t.code, .name = t.name, .desc = t.desc, .info = If(n = 20, "ECI general input", If(n > 20, "ECI zonal input " & (n - 20).ToString("00"), "GPIO input " & n.ToString("00")))}
                    Case "I"c
                        Dim x As New sT_Trigger_INPUT With {.code = t.code, .name = t.name, .desc = t.desc, .inputNum = r.ReadByte(), .level = r.ReadInt16()}
                        x.info = "Input " & (x.inputNum + 1) & " above " & x.level & " dB"
                        result = x
                    Case "D"c
                        Dim x As New sT_Trigger_DATE With {.code = t.code, .name = t.name, .desc = t.desc, .subType = r.ReadByte(), .startY = r.ReadUInt16(), .startM = r.ReadByte(), .startD = r.ReadByte(),
                                                           .finishY = r.ReadUInt16(), .finishM = r.ReadByte(), .finishD = r.ReadByte(), .dow = ReadBytes(r)}
                        Select Case ChrW(x.subType)
                            Case "S"c : x.info = "Date " & DateText(x.startY, x.startM, x.startD)
                            Case "P"c : x.info = "From " & DateText(x.startY, x.startM, x.startD) & " to " & DateText(x.finishY, x.finishM, x.finishD)
                            Case Else : x.info = "Every " & String.Join(", ", x.dow.Select(Function(d) [Enum].GetName(GetType(DayOfWeek), CInt(d))))
                        End Select
                        result = x
                    Case "T"c
                        Dim x As New sT_Trigger_TIME With {.code = t.code, .name = t.name, .desc = t.desc, .startH = r.ReadByte(), .startM = r.ReadByte(), .startS = r.ReadByte(),
                                                           .finishH = r.ReadByte(), .finishM = r.ReadByte(), .finishS = r.ReadByte()}
                        Dim start As String = x.startH.ToString("00") & ":" & x.startM.ToString("00") & ":" & x.startS.ToString("00")
                        Dim finish As String = x.finishH.ToString("00") & ":" & x.finishM.ToString("00") & ":" & x.finishS.ToString("00")
                        x.info = If(start = finish, "At " & start, "From " & start & " to " & finish)
                        result = x
                    Case "E"c, "V"c
                        Dim x As New sT_Trigger_EVENT With {.code = t.code, .name = t.name, .desc = t.desc, .eventId = r.ReadByte(), .activation = r.ReadByte()}
                        x.info = "Event " & x.eventId.ToString("00") & If(x.activation = 1, " running", " not running")
                        result = x
                    Case "U"c
                        Dim x As New sT_Trigger_COMMAND_UDP With {.code = t.code, .name = t.name, .desc = t.desc}
                        x.info = "UDP " & ReadCommand(r, x.is_text_cmd, x.cmd_text, x.cmd_bin)
                        result = x
                    Case "R"c, "r"c
                        Dim x As New sT_Trigger_COMMAND_RS485 With {.code = t.code, .name = t.name, .desc = t.desc}
                        x.info = "RS485 " & If(t.type = AscW("r"c), "VA", "PA") & " " & ReadCommand(r, x.is_text_cmd, x.cmd_text, x.cmd_bin)
                        result = x
                    Case "C"c
                        Dim x As New sT_Trigger_CONDITION With {.code = t.code, .name = t.name, .desc = t.desc, .condId = r.ReadByte()}
                        x.info = "Condition " & x.condId.ToString("00")
                        result = x
                    Case "A"c, "a"c
                        Dim x As New sT_Trigger_ACSI With {.code = t.code, .name = t.name, .desc = t.desc, .type = r.ReadByte(), .addr = r.ReadByte(), .button = r.ReadByte()}
                        x.info = "ACSI type " & AnyText(x.type) & ", address " & AnyText(x.addr) & ", button " & AnyText(x.button)
                        result = x
                    Case "S"c
                        Dim x As New sT_Trigger_SYS With {.code = t.code, .name = t.name, .desc = t.desc, .act = r.ReadByte(), .type = r.ReadByte()}
                        x.info = "System " & SYS_TRIGGER_STATES(x.type - 1) & If(x.act = 1, " on", " off")
                        result = x
                    Case "e"c
                        Dim x As New sT_Trigger_ECI With {.code = t.code, .name = t.name, .desc = t.desc, .eciNum = r.ReadUInt16()}
                        x.info = "ECI " & x.eciNum
                        result = x
                    Case Else
                        Return Nothing
                End Select
                If r.BaseStream.Position <> r.BaseStream.Length Then Return Nothing
                Return result
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is ArgumentException
                Return Nothing
            End Try
        End Function

        Private Shared Function DateText(ByVal y As Integer, ByVal m As Integer, ByVal d As Integer) As String
            Return If(y = 0, "****", y.ToString("0000")) & "-" & If(m = 0, "**", m.ToString("00")) & "-" & If(d = 0, "**", d.ToString("00"))
        End Function

        Private Shared Function AnyText(ByVal v As Integer) As String
            Return If(v = 0, "any", v.ToString())
        End Function

#End Region

#Region "Detailed actions (fBuildAction…, fDecodeAction)"

        Private Enum EV_ACTION As Byte
            ROUTE = 1
            VOLUME = 2
            VOLUME_INCR = 3
            MUTE = 4
            UDP_CMD = 5
            RS485_CMD = 6
            GPIO = 7
            PLAY_MSG = 8
            DELAY = 9
            UNDO_CHANGES = 10
            EXE_OTHER_ACTIONS = 11
            ENTER_EMG = 12
            EXIT_EMG = 13
            EVAC_ZONE = 14
            ALERT_ZONE = 15
            SET_ZONE_EMG = 16
            SET_EXTERNAL_FAULT = 17
        End Enum

        Public Structure sT_Action_Route
            Dim name, desc, info As String
            Dim source As UShort
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Volume
            Dim name, desc, info As String
            Dim vol As Short
            Dim sources() As UShort
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Volume_Incr
            Dim name, desc, info As String
            Dim vol_incr As Short
            Dim sources() As UShort
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Mute
            Dim name, desc, info As String
            Dim mute As Boolean
            Dim sources() As UShort
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Command_UDP
            Dim name, desc, info As String
            Dim port As UShort
            Dim ip() As Byte
            Dim is_text_cmd As Boolean
            Dim cmd_text As String
            Dim cmd_bin() As Byte
        End Structure

        Public Structure sT_Action_Command_RS485
            Dim name, desc, info As String
            Dim portVa As Boolean
            Dim is_text_cmd As Boolean
            Dim cmd_text As String
            Dim cmd_bin() As Byte
        End Structure

        Public Structure sT_Action_GPIO
            Dim name, desc, info As String
            Dim value As Boolean
            ''' <summary>GPIO outputs, from 1.</summary>
            Dim gpio() As UShort
            ''' <summary>Override outputs, from 1.</summary>
            Dim override() As UShort
        End Structure

        Public Structure sT_Action_Play_Msg
            Dim name, desc, info As String
            ''' <summary>"EM", "AL" or the id of an audio record.</summary>
            Dim msgId As String
            Dim repetitions As UShort
            Dim loopMode As Boolean
            Dim playerSlot As Byte
        End Structure

        Public Structure sT_Action_Delay
            Dim name, desc, info As String
            Dim hours, minutes, seconds As Byte
        End Structure

        Public Structure sT_Action_Undo_Changes
            Dim name, desc, info As String
        End Structure

        Public Structure sT_Action_Execute_Other_Actions
            Dim name, desc, info As String
            ''' <summary>Action ids, from 1.</summary>
            Dim actions() As UShort
        End Structure

        Public Structure sT_Action_Enter_EMG
            Dim name, desc, info As String
        End Structure

        Public Structure sT_Action_Exit_EMG
            Dim name, desc, info As String
        End Structure

        Public Structure sT_Action_Evac_Zone
            Dim name, desc, info As String
            Dim enable As Boolean
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Alert_Zone
            Dim name, desc, info As String
            Dim enable As Boolean
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Set_Zone_EMG
            Dim name, desc, info As String
            Dim enable As Boolean
            Dim zones() As UShort
        End Structure

        Public Structure sT_Action_Set_External_Fault
            Dim name, desc, info As String
            Dim enable As Boolean
            ''' <summary>External faults, from 0.</summary>
            Dim errors() As UShort
        End Structure

        ''' <summary>Zones, sources, outputs: below this number.</summary>
        Private Const ACTION_MAX_INDEX As Integer = 1024

        Private Shared Function ValidList(ByVal list() As UShort, ByVal first As Integer) As Boolean
            Return list IsNot Nothing AndAlso list.Length > 0 AndAlso list.Length <= 255 AndAlso list.All(Function(v) v >= first AndAlso v < ACTION_MAX_INDEX)
        End Function

        Private Shared Function ValidOptionalList(ByVal list() As UShort) As Boolean
            Return list Is Nothing OrElse list.Length = 0 OrElse ValidList(list, 0)
        End Function

        Public Function fBuildActionRoute(ByVal source As UShort, ByVal zones() As UShort) As Byte()
            If source >= ACTION_MAX_INDEX OrElse Not ValidList(zones, 0) Then Return Nothing
            Return EncodeAction(New sT_Action_Route With {.source = source, .zones = zones})
        End Function

        Public Function fBuildActionVol(ByVal vol As Short, ByVal sources() As UShort, ByVal zones() As UShort) As Byte()
            If vol < -127 OrElse vol > 127 OrElse Not ValidSourcesOrZones(sources, zones) Then Return Nothing
            Return EncodeAction(New sT_Action_Volume With {.vol = vol, .sources = sources, .zones = zones})
        End Function

        Public Function fBuildActionVolIncr(ByVal volIncr As Short, ByVal sources() As UShort, ByVal zones() As UShort) As Byte()
            If volIncr < -127 OrElse volIncr > 127 OrElse Not ValidSourcesOrZones(sources, zones) Then Return Nothing
            Return EncodeAction(New sT_Action_Volume_Incr With {.vol_incr = volIncr, .sources = sources, .zones = zones})
        End Function

        Public Function fBuildActionMute(ByVal mute As Boolean, ByVal sources() As UShort, ByVal zones() As UShort) As Byte()
            If Not ValidSourcesOrZones(sources, zones) Then Return Nothing
            Return EncodeAction(New sT_Action_Mute With {.mute = mute, .sources = sources, .zones = zones})
        End Function

        ''' <summary>One list at least, each valid.</summary>
        Private Shared Function ValidSourcesOrZones(ByVal sources() As UShort, ByVal zones() As UShort) As Boolean
            Return ValidOptionalList(sources) AndAlso ValidOptionalList(zones) AndAlso
                   ((sources IsNot Nothing AndAlso sources.Length > 0) OrElse (zones IsNot Nothing AndAlso zones.Length > 0))
        End Function

        Public Function fBuildActionUDPCmd(ByVal port As Integer, ByVal ip As String, ByVal cmd() As Byte) As Byte()
            Return BuildUdp(port, ip, False, Nothing, cmd)
        End Function

        Public Function fBuildActionUDPCmd(ByVal port As Integer, ByVal ip As String, ByVal cmd As String) As Byte()
            Return BuildUdp(port, ip, True, cmd, Nothing)
        End Function

        Private Function BuildUdp(ByVal port As Integer, ByVal ip As String, ByVal isText As Boolean, ByVal text As String, ByVal bin() As Byte) As Byte()
            Dim address As Net.IPAddress = Nothing
            If port < 1 OrElse port > 65535 OrElse ip Is Nothing OrElse Not Net.IPAddress.TryParse(ip.Trim(), address) OrElse
               address.AddressFamily <> Net.Sockets.AddressFamily.InterNetwork OrElse Not ValidCommand(isText, text, bin) Then Return Nothing
            Return EncodeAction(New sT_Action_Command_UDP With {.port = CUShort(port), .ip = address.GetAddressBytes(), .is_text_cmd = isText, .cmd_text = text, .cmd_bin = bin})
        End Function

        Public Function fBuildAction485Cmd(ByVal cmd() As Byte, ByVal portVa As Boolean) As Byte()
            If Not ValidCommand(False, Nothing, cmd) Then Return Nothing
            Return EncodeAction(New sT_Action_Command_RS485 With {.portVa = portVa, .is_text_cmd = False, .cmd_bin = cmd})
        End Function

        Public Function fBuildAction485Cmd(ByVal cmd As String, ByVal portVa As Boolean) As Byte()
            If Not ValidCommand(True, cmd, Nothing) Then Return Nothing
            Return EncodeAction(New sT_Action_Command_RS485 With {.portVa = portVa, .is_text_cmd = True, .cmd_text = cmd})
        End Function

        Public Function fBuildActionSetGPIO(ByVal value As Boolean, ByVal gpio() As UShort) As Byte()
            If Not ValidList(gpio, 1) Then Return Nothing
            Return EncodeAction(New sT_Action_GPIO With {.value = value, .gpio = gpio, .override = New UShort() {}})
        End Function

        Public Function fBuildActionSetGPIO_Override(ByVal value As Boolean, ByVal override() As UShort) As Byte()
            If Not ValidList(override, 1) Then Return Nothing
            Return EncodeAction(New sT_Action_GPIO With {.value = value, .gpio = New UShort() {}, .override = override})
        End Function

        ''' <summary>Plays the built-in EM or AL message or a recorded one; 0 repetitions is a loop. Slot 1 or 2.</summary>
        Public Function fBuildActionPlayMsg(ByVal msgId As String, ByVal repetitions As UShort, ByVal slot As Byte) As Byte()
            If msgId Is Nothing OrElse (slot <> 1 AndAlso slot <> 2) Then Return Nothing
            msgId = msgId.Trim().ToUpperInvariant()
            If msgId <> "EM" AndAlso msgId <> "AL" AndAlso
               (NeoConfig.audioRecords Is Nothing OrElse Not NeoConfig.audioRecords.Any(Function(a) a.id IsNot Nothing AndAlso a.id.Trim() = msgId)) Then Return Nothing
            Return EncodeAction(New sT_Action_Play_Msg With {.msgId = msgId, .repetitions = repetitions, .loopMode = (repetitions = 0), .playerSlot = slot})
        End Function

        Public Shared Function fBuildActionDelay(ByVal hours As Integer, ByVal minutes As Integer, ByVal seconds As Integer) As Byte()
            If hours < 0 OrElse hours > 23 OrElse minutes < 0 OrElse minutes > 59 OrElse seconds < 0 OrElse seconds > 59 Then Return Nothing
            Return EncodeAction(New sT_Action_Delay With {.hours = CByte(hours), .minutes = CByte(minutes), .seconds = CByte(seconds)})
        End Function

        Public Function fBuildActionUndoChanges() As Byte()
            Return EncodeAction(New sT_Action_Undo_Changes)
        End Function

        ''' <summary>Runs the actions given by id (from 1); they must be installed.</summary>
        Public Function fBuildActionExeOtherActions(ByVal actions() As UShort) As Byte()
            If Not ValidList(actions, 1) OrElse actions.Any(Function(a) a > NeoConfig.events.aCount) Then Return Nothing
            Return EncodeAction(New sT_Action_Execute_Other_Actions With {.actions = actions})
        End Function

        Public Function fBuildActionEnterEMG() As Byte()
            Return EncodeAction(New sT_Action_Enter_EMG)
        End Function

        Public Function fBuildActionExitEMG() As Byte()
            Return EncodeAction(New sT_Action_Exit_EMG)
        End Function

        Public Function fBuildActionEvacZone(ByVal enable As Boolean, ByVal zones() As UShort) As Byte()
            If Not ValidList(zones, 0) Then Return Nothing
            Return EncodeAction(New sT_Action_Evac_Zone With {.enable = enable, .zones = zones})
        End Function

        Public Function fBuildActionAlertZone(ByVal enable As Boolean, ByVal zones() As UShort) As Byte()
            If Not ValidList(zones, 0) Then Return Nothing
            Return EncodeAction(New sT_Action_Alert_Zone With {.enable = enable, .zones = zones})
        End Function

        Public Function fBuildActionSetZoneEMG(ByVal enable As Boolean, ByVal zones() As UShort) As Byte()
            If Not ValidList(zones, 0) Then Return Nothing
            Return EncodeAction(New sT_Action_Set_Zone_EMG With {.enable = enable, .zones = zones})
        End Function

        Public Function fBuildActionSetExternalFault(ByVal enable As Boolean, ByVal errors() As UShort) As Byte()
            If Not ValidList(errors, 0) Then Return Nothing
            Return EncodeAction(New sT_Action_Set_External_Fault With {.enable = enable, .errors = errors})
        End Function

        Private Shared Function EncodeAction(ByVal a As Object) As Byte()
            Dim ms As New MemoryStream
            Dim w As New BinaryWriter(ms)
            If TypeOf a Is sT_Action_Route Then
                Dim x = DirectCast(a, sT_Action_Route)
                w.Write(CByte(EV_ACTION.ROUTE)) : w.Write(x.source) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Volume Then
                Dim x = DirectCast(a, sT_Action_Volume)
                w.Write(CByte(EV_ACTION.VOLUME)) : w.Write(x.vol) : WriteList(w, x.sources) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Volume_Incr Then
                Dim x = DirectCast(a, sT_Action_Volume_Incr)
                w.Write(CByte(EV_ACTION.VOLUME_INCR)) : w.Write(x.vol_incr) : WriteList(w, x.sources) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Mute Then
                Dim x = DirectCast(a, sT_Action_Mute)
                w.Write(CByte(EV_ACTION.MUTE)) : w.Write(x.mute) : WriteList(w, x.sources) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Command_UDP Then
                Dim x = DirectCast(a, sT_Action_Command_UDP)
                w.Write(CByte(EV_ACTION.UDP_CMD)) : w.Write(x.port) : w.Write(x.ip, 0, 4) : WriteCommand(w, x.is_text_cmd, x.cmd_text, x.cmd_bin)
            ElseIf TypeOf a Is sT_Action_Command_RS485 Then
                Dim x = DirectCast(a, sT_Action_Command_RS485)
                w.Write(CByte(EV_ACTION.RS485_CMD)) : w.Write(x.portVa) : WriteCommand(w, x.is_text_cmd, x.cmd_text, x.cmd_bin)
            ElseIf TypeOf a Is sT_Action_GPIO Then
                Dim x = DirectCast(a, sT_Action_GPIO)
                w.Write(CByte(EV_ACTION.GPIO)) : w.Write(x.value) : WriteList(w, x.gpio) : WriteList(w, x.override)
            ElseIf TypeOf a Is sT_Action_Play_Msg Then
                Dim x = DirectCast(a, sT_Action_Play_Msg)
                w.Write(CByte(EV_ACTION.PLAY_MSG)) : WriteText(w, x.msgId) : w.Write(x.repetitions) : w.Write(x.playerSlot)
            ElseIf TypeOf a Is sT_Action_Delay Then
                Dim x = DirectCast(a, sT_Action_Delay)
                w.Write(CByte(EV_ACTION.DELAY)) : w.Write(x.hours) : w.Write(x.minutes) : w.Write(x.seconds)
            ElseIf TypeOf a Is sT_Action_Undo_Changes Then
                w.Write(CByte(EV_ACTION.UNDO_CHANGES))
            ElseIf TypeOf a Is sT_Action_Execute_Other_Actions Then
                w.Write(CByte(EV_ACTION.EXE_OTHER_ACTIONS)) : WriteList(w, DirectCast(a, sT_Action_Execute_Other_Actions).actions)
            ElseIf TypeOf a Is sT_Action_Enter_EMG Then
                w.Write(CByte(EV_ACTION.ENTER_EMG))
            ElseIf TypeOf a Is sT_Action_Exit_EMG Then
                w.Write(CByte(EV_ACTION.EXIT_EMG))
            ElseIf TypeOf a Is sT_Action_Evac_Zone Then
                Dim x = DirectCast(a, sT_Action_Evac_Zone)
                w.Write(CByte(EV_ACTION.EVAC_ZONE)) : w.Write(x.enable) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Alert_Zone Then
                Dim x = DirectCast(a, sT_Action_Alert_Zone)
                w.Write(CByte(EV_ACTION.ALERT_ZONE)) : w.Write(x.enable) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Set_Zone_EMG Then
                Dim x = DirectCast(a, sT_Action_Set_Zone_EMG)
                w.Write(CByte(EV_ACTION.SET_ZONE_EMG)) : w.Write(x.enable) : WriteList(w, x.zones)
            ElseIf TypeOf a Is sT_Action_Set_External_Fault Then
                Dim x = DirectCast(a, sT_Action_Set_External_Fault)
                w.Write(CByte(EV_ACTION.SET_EXTERNAL_FAULT)) : w.Write(x.enable) : WriteList(w, x.errors)
            Else
                Return Nothing
            End If
            Return ms.ToArray()
        End Function

        ''' <summary>The action with its parameters (a sT_Action_… structure), or Nothing when its data can't be read.</summary>
        Public Shared Function fDecodeAction(ByVal a As sT_ACTION) As Object
            If a.data Is Nothing OrElse a.data.Length = 0 Then Return Nothing
            Try
                Dim r As New BinaryReader(New MemoryStream(a.data))
                Dim result As Object
                Select Case CType(r.ReadByte(), EV_ACTION)
                    Case EV_ACTION.ROUTE
                        Dim x As New sT_Action_Route With {.name = a.name, .desc = a.desc, .source = r.ReadUInt16(), .zones = ReadList(r)}
                        x.info = "Route source " & x.source & " to zones " & ZonesText(x.zones)
                        result = x
                    Case EV_ACTION.VOLUME
                        Dim x As New sT_Action_Volume With {.name = a.name, .desc = a.desc, .vol = r.ReadInt16(), .sources = ReadList(r), .zones = ReadList(r)}
                        x.info = "Volume " & x.vol & " dB on " & TargetsText(x.sources, x.zones)
                        result = x
                    Case EV_ACTION.VOLUME_INCR
                        Dim x As New sT_Action_Volume_Incr With {.name = a.name, .desc = a.desc, .vol_incr = r.ReadInt16(), .sources = ReadList(r), .zones = ReadList(r)}
                        x.info = "Volume " & x.vol_incr.ToString("+0;-0;0") & " dB on " & TargetsText(x.sources, x.zones)
                        result = x
                    Case EV_ACTION.MUTE
                        Dim x As New sT_Action_Mute With {.name = a.name, .desc = a.desc, .mute = r.ReadBoolean(), .sources = ReadList(r), .zones = ReadList(r)}
                        x.info = If(x.mute, "Mute ", "Unmute ") & TargetsText(x.sources, x.zones)
                        result = x
                    Case EV_ACTION.UDP_CMD
                        Dim x As New sT_Action_Command_UDP With {.name = a.name, .desc = a.desc, .port = r.ReadUInt16(), .ip = r.ReadBytes(4)}
                        If x.ip.Length <> 4 Then Return Nothing
                        x.info = "UDP to " & String.Join(".", x.ip) & ":" & x.port & " " & ReadCommand(r, x.is_text_cmd, x.cmd_text, x.cmd_bin)
                        result = x
                    Case EV_ACTION.RS485_CMD
                        Dim x As New sT_Action_Command_RS485 With {.name = a.name, .desc = a.desc, .portVa = r.ReadBoolean()}
                        x.info = "RS485 " & If(x.portVa, "VA", "PA") & " " & ReadCommand(r, x.is_text_cmd, x.cmd_text, x.cmd_bin)
                        result = x
                    Case EV_ACTION.GPIO
                        Dim x As New sT_Action_GPIO With {.name = a.name, .desc = a.desc, .value = r.ReadBoolean(), .gpio = ReadList(r), .override = ReadList(r)}
                        x.info = If(x.gpio.Length > 0, "GPIO " & ListText(x.gpio), "Override " & ListText(x.override)) & If(x.value, " on", " off")
                        result = x
                    Case EV_ACTION.PLAY_MSG
                        Dim x As New sT_Action_Play_Msg With {.name = a.name, .desc = a.desc, .msgId = ReadText(r), .repetitions = r.ReadUInt16(), .playerSlot = r.ReadByte()}
                        x.loopMode = (x.repetitions = 0)
                        x.info = "Play " & x.msgId & If(x.loopMode, " in a loop", " x" & x.repetitions) & " on player " & x.playerSlot
                        result = x
                    Case EV_ACTION.DELAY
                        Dim x As New sT_Action_Delay With {.name = a.name, .desc = a.desc, .hours = r.ReadByte(), .minutes = r.ReadByte(), .seconds = r.ReadByte()}
                        x.info = "Wait " & x.hours.ToString("00") & ":" & x.minutes.ToString("00") & ":" & x.seconds.ToString("00")
                        result = x
                    Case EV_ACTION.UNDO_CHANGES
                        result = New sT_Action_Undo_Changes With {.name = a.name, .desc = a.desc, .info = "Undo changes"}
                    Case EV_ACTION.EXE_OTHER_ACTIONS
                        Dim x As New sT_Action_Execute_Other_Actions With {.name = a.name, .desc = a.desc, .actions = ReadList(r)}
                        x.info = "Run actions " & ListText(x.actions)
                        result = x
                    Case EV_ACTION.ENTER_EMG
                        result = New sT_Action_Enter_EMG With {.name = a.name, .desc = a.desc, .info = "Enter emergency"}
                    Case EV_ACTION.EXIT_EMG
                        result = New sT_Action_Exit_EMG With {.name = a.name, .desc = a.desc, .info = "Exit emergency"}
                    Case EV_ACTION.EVAC_ZONE
                        Dim x As New sT_Action_Evac_Zone With {.name = a.name, .desc = a.desc, .enable = r.ReadBoolean(), .zones = ReadList(r)}
                        x.info = "Evac " & If(x.enable, "on", "off") & " in zones " & ZonesText(x.zones)
                        result = x
                    Case EV_ACTION.ALERT_ZONE
                        Dim x As New sT_Action_Alert_Zone With {.name = a.name, .desc = a.desc, .enable = r.ReadBoolean(), .zones = ReadList(r)}
                        x.info = "Alert " & If(x.enable, "on", "off") & " in zones " & ZonesText(x.zones)
                        result = x
                    Case EV_ACTION.SET_ZONE_EMG
                        Dim x As New sT_Action_Set_Zone_EMG With {.name = a.name, .desc = a.desc, .enable = r.ReadBoolean(), .zones = ReadList(r)}
                        x.info = "Emergency " & If(x.enable, "on", "off") & " in zones " & ZonesText(x.zones)
                        result = x
                    Case EV_ACTION.SET_EXTERNAL_FAULT
                        Dim x As New sT_Action_Set_External_Fault With {.name = a.name, .desc = a.desc, .enable = r.ReadBoolean(), .errors = ReadList(r)}
                        x.info = "External faults " & ZonesText(x.errors) & If(x.enable, " on", " off")
                        result = x
                    Case Else
                        Return Nothing
                End Select
                If r.BaseStream.Position <> r.BaseStream.Length Then Return Nothing
                Return result
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ArgumentException
                Return Nothing
            End Try
        End Function

        Private Shared Function ListText(ByVal list() As UShort) As String
            Return String.Join(",", list)
        End Function

        ''' <summary>Zones and external faults go from 0 in an action and show from 1, as the screen lists them.</summary>
        Private Shared Function ZonesText(ByVal zones() As UShort) As String
            Return String.Join(",", zones.Select(Function(z) z + 1))
        End Function

        Private Shared Function TargetsText(ByVal sources() As UShort, ByVal zones() As UShort) As String
            Dim parts As New List(Of String)
            If sources.Length > 0 Then parts.Add("sources " & ListText(sources))
            If zones.Length > 0 Then parts.Add("zones " & ZonesText(zones))
            Return String.Join(", ", parts)
        End Function

#End Region

#Region "Bytes"

        Private Shared Sub WriteList(ByVal w As BinaryWriter, ByVal list() As UShort)
            If list Is Nothing Then list = New UShort() {}
            w.Write(CByte(list.Length))
            For Each v As UShort In list
                w.Write(v)
            Next
        End Sub

        Private Shared Function ReadList(ByVal r As BinaryReader) As UShort()
            Dim list(r.ReadByte() - 1) As UShort
            For i As Integer = 0 To list.Length - 1
                list(i) = r.ReadUInt16()
            Next
            Return list
        End Function

        Private Shared Sub WriteBytes(ByVal w As BinaryWriter, ByVal b() As Byte)
            If b Is Nothing Then b = New Byte() {}
            w.Write(CUShort(b.Length))
            w.Write(b)
        End Sub

        Private Shared Function ReadBytes(ByVal r As BinaryReader) As Byte()
            Dim n As Integer = r.ReadUInt16()
            Dim b() As Byte = r.ReadBytes(n)
            If b.Length <> n Then Throw New EndOfStreamException()
            Return b
        End Function

        Private Shared Sub WriteText(ByVal w As BinaryWriter, ByVal s As String)
            WriteBytes(w, Encoding.UTF8.GetBytes(If(s, "")))
        End Sub

        Private Shared Function ReadText(ByVal r As BinaryReader) As String
            Return Encoding.UTF8.GetString(ReadBytes(r))
        End Function

        Private Shared Function ValidCommand(ByVal isText As Boolean, ByVal text As String, ByVal bin() As Byte) As Boolean
            If isText Then Return Not String.IsNullOrEmpty(text) AndAlso Encoding.UTF8.GetByteCount(text) <= COMMAND_MAX_LENGTH
            Return bin IsNot Nothing AndAlso bin.Length > 0 AndAlso bin.Length <= COMMAND_MAX_LENGTH
        End Function

        ''' <summary>Writes a text or binary command; False when it is empty or too long.</summary>
        Private Shared Function WriteCommand(ByVal w As BinaryWriter, ByVal isText As Boolean, ByVal text As String, ByVal bin() As Byte) As Boolean
            w.Write(isText)
            If isText Then WriteText(w, text) Else WriteBytes(w, bin)
            Return ValidCommand(isText, text, bin)
        End Function

        ''' <summary>Reads a command back; returns it as text for the info column.</summary>
        Private Shared Function ReadCommand(ByVal r As BinaryReader, ByRef isText As Boolean, ByRef text As String, ByRef bin() As Byte) As String
            isText = r.ReadBoolean()
            If isText Then
                text = ReadText(r)
                bin = New Byte() {}
                Return "text """ & text & """"
            End If
            bin = ReadBytes(r)
            text = String.Empty
            Return "hex " & BitConverter.ToString(bin).Replace("-", " ")
        End Function

#End Region

#Region "Conditions"

        ''' <summary>
        ''' True when expr is a condition the device accepts: trigger codes joined by &amp;, |, ! and
        ''' brackets, at most 64 characters. With checkTriggersInstalled, every code must be installed.
        ''' </summary>
        Public Function fCheckValidCondition(ByVal expr As String, ByVal checkTriggersInstalled As Boolean) As Boolean
            If String.IsNullOrEmpty(expr) OrElse expr.Length > CONDITION_MAX_LENGTH Then Return False
            Dim codes As New List(Of String)
            Dim p As Integer = 0
            Dim value As Boolean? = EvalOr(expr, p, Function(c)
                                                        codes.Add(c)
                                                        Return False
                                                    End Function)
            If Not value.HasValue OrElse p <> expr.Length Then Return False
            If checkTriggersInstalled Then
                Dim installed = InstalledCodes(NeoConfig.events)
                Return codes.All(Function(c) installed.Contains(c))
            End If
            Return True
        End Function

        ' expr := term { "|" term }   term := factor { "&" factor }   factor := "!" factor | "(" expr ")" | code
        ' Each returns the value (with active telling each trigger's), Nothing on a syntax error.
        Private Shared Function EvalOr(ByVal s As String, ByRef p As Integer, ByVal active As Func(Of String, Boolean)) As Boolean?
            Dim v As Boolean? = EvalAnd(s, p, active)
            Do While v.HasValue AndAlso p < s.Length AndAlso s(p) = "|"c
                p += 1
                Dim r As Boolean? = EvalAnd(s, p, active)
                If Not r.HasValue Then Return Nothing
                v = v.Value Or r.Value
            Loop
            Return v
        End Function

        Private Shared Function EvalAnd(ByVal s As String, ByRef p As Integer, ByVal active As Func(Of String, Boolean)) As Boolean?
            Dim v As Boolean? = EvalFactor(s, p, active)
            Do While v.HasValue AndAlso p < s.Length AndAlso s(p) = "&"c
                p += 1
                Dim r As Boolean? = EvalFactor(s, p, active)
                If Not r.HasValue Then Return Nothing
                v = v.Value And r.Value
            Loop
            Return v
        End Function

        Private Shared Function EvalFactor(ByVal s As String, ByRef p As Integer, ByVal active As Func(Of String, Boolean)) As Boolean?
            If p >= s.Length Then Return Nothing
            If s(p) = "!"c Then
                p += 1
                Dim v As Boolean? = EvalFactor(s, p, active)
                If Not v.HasValue Then Return Nothing
                Return Not v.Value
            End If
            If s(p) = "("c Then
                p += 1
                Dim v As Boolean? = EvalOr(s, p, active)
                If Not v.HasValue OrElse p >= s.Length OrElse s(p) <> ")"c Then Return Nothing
                p += 1
                Return v
            End If
            If Not IsCodeAt(s, p) Then Return Nothing
            p += 3
            Return active(s.Substring(p - 3, 3))
        End Function

        Private Shared Function IsCodeAt(ByVal s As String, ByVal p As Integer) As Boolean
            Return p + 3 <= s.Length AndAlso Char.IsLetter(s(p)) AndAlso Char.IsDigit(s(p + 1)) AndAlso Char.IsDigit(s(p + 2))
        End Function

        ''' <summary>The trigger codes an expression names.</summary>
        Private Shared Function CodesIn(ByVal expr As String) As List(Of String)
            Dim codes As New List(Of String)
            If expr Is Nothing Then Return codes
            Dim p As Integer = 0
            Do While p < expr.Length
                If IsCodeAt(expr, p) Then
                    codes.Add(expr.Substring(p, 3))
                    p += 3
                Else
                    p += 1
                End If
            Loop
            Return codes
        End Function

        ''' <summary>The expression with each code replaced through map (codes not in it stay).</summary>
        Private Shared Function MapCodes(ByVal expr As String, ByVal map As Dictionary(Of String, String)) As String
            Dim sb As New StringBuilder
            Dim p As Integer = 0
            Do While p < expr.Length
                If IsCodeAt(expr, p) Then
                    Dim c As String = expr.Substring(p, 3)
                    sb.Append(If(map.ContainsKey(c), map(c), c))
                    p += 3
                Else
                    sb.Append(expr(p))
                    p += 1
                End If
            Loop
            Return sb.ToString()
        End Function

        Private Shared Function InstalledCodes(ByVal ev As sNEO240EN_EVENTS_STATUS) As HashSet(Of String)
            Return New HashSet(Of String)(ev.tInstalled.Select(Function(t) t.code))
        End Function

#End Region

#Region "Editor mode"

        ''' <summary>True while the device's event editor mode is on: changes are kept or dropped on leaving it.</summary>
        Public ReadOnly Property EventManagerEditModeActive As Boolean
            Get
                Return _connected AndAlso NeoConfig.eventsEditBackup IsNot Nothing
            End Get
        End Property

        ''' <summary>Enters the editor mode (not in safe mode); the tables as they are now are kept aside.</summary>
        Public Sub sEventManagerEnterEditorMode()
            If Not _connected OrElse EventManagerEditModeActive OrElse NeoConfig.deviceInfo.safeModeActivated Then Return
            NeoConfig.eventsEditBackup = EncodeTables(NeoConfig.events)
            EventsChanged()
        End Sub

        ''' <summary>Leaves the editor mode keeping (save) or dropping the changes. Keeping needs 99 items of each kind at most.</summary>
        Public Function foEventManagerExitEditorMode(ByVal save As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not EventManagerEditModeActive Then Return Result(NEO_RESULT.NEO_ERROR)
            With NeoConfig.events
                If save AndAlso (.tCount > EVENTS_MAX_ITEMS OrElse .cCount > EVENTS_MAX_ITEMS OrElse .aCount > EVENTS_MAX_ITEMS OrElse .eCount > EVENTS_MAX_ITEMS) Then
                    Return Result(NEO_RESULT.NEO_INVALID_PARAM)
                End If
            End With
            If Not save Then NeoConfig.events = DecodeTables(NeoConfig.eventsEditBackup)
            NeoConfig.eventsEditBackup = Nothing
            EventsChanged()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Renews the subscription to the event manager's state: the device sends what is active and running now.</summary>
        Public Sub EventManagerActivateSubscription(ByVal seconds As Integer)
            If Not _connected OrElse seconds <= 0 Then Return
            RefreshEventsRuntime()
        End Sub

        ''' <summary>
        ''' Renews the subscription to the audio records. This stand-in's device holds its records in
        ''' NeoConfig.audioRecords itself, so there is nothing to fetch.
        ''' </summary>
        Public Sub AudioRecordsActivateSubscription(ByVal seconds As Integer)
        End Sub

        ''' <summary>Add, edit and clear need the link and the editor mode.</summary>
        Private Function CanEdit() As Boolean
            Return _connected AndAlso EventManagerEditModeActive
        End Function

        Private Function EditRefused() As Collection
            Return Result(If(_connected, NEO_RESULT.NEO_ERROR, NEO_RESULT.NEO_NOT_CONNECTED))
        End Function

        ''' <summary>
        ''' The event tables changed on the device: ids, in_use and counts are set again and the
        ''' device's eventInfo version goes up now; the driver reads the tables back a moment after the
        ''' last change, from another thread, as with the real device (OnDate(eventInfo) is False
        ''' meanwhile, then data_On_Date is raised on every linked driver).
        ''' </summary>
        Private Function EventsChanged() As Collection
            Recount(NeoConfig.events)
            Dim cfg As NEO_CONFIG = NeoConfig
            cfg.versions(NEO_DATA_VERSIONS.eventInfo) += 1S
            cfg.versions(NEO_DATA_VERSIONS.NEO_CFG_VERSION) += 1S
            ' One read-back, a moment after the last of several changes.
            If cfg.eventsReadBack Is Nothing Then
                cfg.eventsReadBack = New Timer(Sub(state)
                                                   For Each link As NEO240EN In cfg.links.ToArray()
                                                       link.TakeVersions()
                                                   Next
                                               End Sub, Nothing, Timeout.Infinite, Timeout.Infinite)
            End If
            cfg.eventsReadBack.Change(EVENTS_READ_BACK_MS, Timeout.Infinite)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Ids follow the position (from 1); in_use marks what other items use; the counts.</summary>
        Private Shared Sub Recount(ByRef ev As sNEO240EN_EVENTS_STATUS)
            Dim codesUsed As New HashSet(Of String)
            For Each c As sT_CONDITION In ev.cInstalled
                codesUsed.UnionWith(CodesIn(c.expr))
            Next
            Dim condUsed As New HashSet(Of Integer)
            Dim actUsed As New HashSet(Of Integer)
            Dim evUsed As New HashSet(Of Integer)
            For Each e As sT_EVENT In ev.eInstalled
                condUsed.Add(e.cond_in)
                If e.ret = 2 Then condUsed.Add(e.cond_out)
                actUsed.UnionWith(e.actions.Select(Function(a) CInt(a)))
            Next
            For Each t As sT_TRIGGER In ev.tInstalled
                Dim d As Object = fDecodeTrigger(t)
                If TypeOf d Is sT_Trigger_CONDITION Then condUsed.Add(DirectCast(d, sT_Trigger_CONDITION).condId)
                If TypeOf d Is sT_Trigger_EVENT Then evUsed.Add(DirectCast(d, sT_Trigger_EVENT).eventId)
            Next
            For Each a As sT_ACTION In ev.aInstalled
                Dim d As Object = fDecodeAction(a)
                If TypeOf d Is sT_Action_Execute_Other_Actions Then actUsed.UnionWith(DirectCast(d, sT_Action_Execute_Other_Actions).actions.Select(Function(x) CInt(x)))
            Next
            For i As Integer = 0 To ev.tInstalled.Length - 1
                ev.tInstalled(i).id = CByte((i + 1) And 255)
                ev.tInstalled(i).in_use = codesUsed.Contains(ev.tInstalled(i).code)
            Next
            For i As Integer = 0 To ev.cInstalled.Length - 1
                ev.cInstalled(i).id = CByte((i + 1) And 255)
                ev.cInstalled(i).in_use = condUsed.Contains(i + 1)
            Next
            For i As Integer = 0 To ev.aInstalled.Length - 1
                ev.aInstalled(i).id = CByte((i + 1) And 255)
                ev.aInstalled(i).in_use = actUsed.Contains(i + 1)
            Next
            For i As Integer = 0 To ev.eInstalled.Length - 1
                ev.eInstalled(i).id = CByte((i + 1) And 255)
                ev.eInstalled(i).in_use = evUsed.Contains(i + 1)
            Next
            ev.tCount = ev.tInstalled.Length
            ev.cCount = ev.cInstalled.Length
            ev.aCount = ev.aInstalled.Length
            ev.eCount = ev.eInstalled.Length
            ev.evacCount = ev.eInstalled.Count(Function(e) e.evacSequence)
        End Sub

#End Region

#Region "Triggers"

        ''' <summary>
        ''' Installs a trigger given as a sT_Trigger_… structure (name and desc in it). A GPIO trigger
        ''' has its input's code ("G01") and is installed once; the others get the next free code of
        ''' their letter ("R"/"r" for the PA/VA RS485 port; an event trigger on a VA event is "V").
        ''' </summary>
        Public Function foSetAddTrigger(ByVal trigger As Object) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim t As New sT_TRIGGER
            If Not EncodeTrigger(trigger, t) OrElse Not TriggerRefsValid(t) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim codes = InstalledCodes(NeoConfig.events)
            If t.code.Length = 1 Then
                t.code = NextCode(codes, t.code(0))
                If t.code Is Nothing Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            ElseIf codes.Contains(t.code) Then
                Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            End If
            NeoConfig.events.tInstalled = NeoConfig.events.tInstalled.Concat({t}).ToArray()
            Return EventsChanged()
        End Function

        ''' <summary>Replaces trigger id (from 1). Its code stays unless the type changes; conditions follow a new code.</summary>
        Public Function foSetEditTrigger(ByVal id As Byte, ByVal trigger As Object) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim ev As sNEO240EN_EVENTS_STATUS = NeoConfig.events
            Dim t As New sT_TRIGGER
            If id < 1 OrElse id > ev.tCount OrElse Not EncodeTrigger(trigger, t) OrElse Not TriggerRefsValid(t) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim oldCode As String = ev.tInstalled(id - 1).code
            Dim codes = InstalledCodes(ev)
            codes.Remove(oldCode)
            If t.code.Length = 1 Then
                t.code = If(oldCode(0) = t.code(0), oldCode, NextCode(codes, t.code(0)))
                If t.code Is Nothing Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            ElseIf codes.Contains(t.code) Then
                Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            End If
            ev.tInstalled(id - 1) = t
            If t.code <> oldCode Then
                Dim map As New Dictionary(Of String, String) From {{oldCode, t.code}}
                For i As Integer = 0 To ev.cInstalled.Length - 1
                    ev.cInstalled(i).expr = MapCodes(ev.cInstalled(i).expr, map)
                Next
            End If
            Return EventsChanged()
        End Function

        ''' <summary>A condition or event trigger names an installed one (an event trigger on a VA event takes the letter V).</summary>
        Private Function TriggerRefsValid(ByRef t As sT_TRIGGER) As Boolean
            Dim d As Object = fDecodeTrigger(t)
            If d Is Nothing Then Return False
            If TypeOf d Is sT_Trigger_CONDITION Then Return DirectCast(d, sT_Trigger_CONDITION).condId <= NeoConfig.events.cCount
            If TypeOf d Is sT_Trigger_EVENT Then
                Dim eventId As Integer = DirectCast(d, sT_Trigger_EVENT).eventId
                If eventId > NeoConfig.events.eCount Then Return False
                Dim letter As Char = If(NeoConfig.events.eInstalled(eventId - 1).vaEvent, "V"c, "E"c)
                t.type = CByte(AscW(letter))
                t.code = letter & t.code.Substring(1)
            End If
            Return True
        End Function

        ''' <summary>The letter with the first free number, "U01" to "U99"; Nothing when none is free.</summary>
        Private Shared Function NextCode(ByVal codes As HashSet(Of String), ByVal letter As Char) As String
            For n As Integer = 1 To 99
                Dim code As String = letter & n.ToString("00")
                If Not codes.Contains(code) Then Return code
            Next
            Return Nothing
        End Function

        ''' <summary>Clears the trigger with this code; not while a condition names it.</summary>
        Public Function foSetClearTrigger(ByVal code As String) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim t = NeoConfig.events.tInstalled.FirstOrDefault(Function(x) x.code = code)
            If t.code Is Nothing OrElse t.in_use Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            RemoveItems(NeoConfig.events, New HashSet(Of String) From {code}, New HashSet(Of Integer), New HashSet(Of Integer), New HashSet(Of Integer))
            Return EventsChanged()
        End Function

        ''' <summary>Clears every trigger, with what uses them (conditions naming them, events on those conditions…).</summary>
        Public Function foSetClearAllTriggers() As Collection
            If Not CanEdit() Then Return EditRefused()
            RemoveItems(NeoConfig.events, InstalledCodes(NeoConfig.events), New HashSet(Of Integer), New HashSet(Of Integer), New HashSet(Of Integer))
            Return EventsChanged()
        End Function

#End Region

#Region "Conditions, actions, events"

        Public Function foSetAddCondition(ByVal expr As String, ByVal name As String, ByVal desc As String, ByVal enabled As Boolean) As Collection
            If Not CanEdit() Then Return EditRefused()
            If Not fCheckValidCondition(expr, True) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim c As New sT_CONDITION With {.expr = expr, .name = If(name, ""), .desc = If(desc, ""), .enabled = enabled}
            NeoConfig.events.cInstalled = NeoConfig.events.cInstalled.Concat({c}).ToArray()
            Return EventsChanged()
        End Function

        Public Function foSetEditCondition(ByVal id As Byte, ByVal expr As String, ByVal name As String, ByVal desc As String, ByVal enabled As Boolean) As Collection
            If Not CanEdit() Then Return EditRefused()
            If id < 1 OrElse id > NeoConfig.events.cCount OrElse Not fCheckValidCondition(expr, True) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.events.cInstalled(id - 1) = New sT_CONDITION With {.expr = expr, .name = If(name, ""), .desc = If(desc, ""), .enabled = enabled}
            Return EventsChanged()
        End Function

        ''' <summary>Enables or disables condition id (from 1); also outside the editor mode.</summary>
        Public Function foSetConditionEnable(ByVal enable As Boolean, ByVal id As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If id < 1 OrElse id > NeoConfig.events.cCount Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.events.cInstalled(id - 1).enabled = enable
            Return EventsChanged()
        End Function

        Public Function foSetClearCondition(ByVal id As Byte) As Collection
            If Not CanEdit() Then Return EditRefused()
            If id < 1 OrElse id > NeoConfig.events.cCount OrElse NeoConfig.events.cInstalled(id - 1).in_use Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            RemoveItems(NeoConfig.events, New HashSet(Of String), New HashSet(Of Integer) From {id}, New HashSet(Of Integer), New HashSet(Of Integer))
            Return EventsChanged()
        End Function

        Public Function foSetClearAllConditions() As Collection
            If Not CanEdit() Then Return EditRefused()
            RemoveItems(NeoConfig.events, New HashSet(Of String), New HashSet(Of Integer)(Enumerable.Range(1, NeoConfig.events.cCount)), New HashSet(Of Integer), New HashSet(Of Integer))
            Return EventsChanged()
        End Function

        ''' <summary>Installs an action built by an fBuildAction… builder.</summary>
        Public Function foSetAddAction(ByVal data() As Byte, ByVal name As String, ByVal desc As String) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim a As New sT_ACTION With {.data = data, .name = If(name, ""), .desc = If(desc, "")}
            If Not ActionValid(a, 0) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.events.aInstalled = NeoConfig.events.aInstalled.Concat({a}).ToArray()
            Return EventsChanged()
        End Function

        Public Function foSetEditAction(ByVal id As Byte, ByVal data() As Byte, ByVal name As String, ByVal desc As String) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim a As New sT_ACTION With {.data = data, .name = If(name, ""), .desc = If(desc, "")}
            If id < 1 OrElse id > NeoConfig.events.aCount OrElse Not ActionValid(a, id) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.events.aInstalled(id - 1) = a
            Return EventsChanged()
        End Function

        ''' <summary>The data decodes; actions it runs are installed and not itself (selfId, 0 for a new one).</summary>
        Private Function ActionValid(ByRef a As sT_ACTION, ByVal selfId As Integer) As Boolean
            If a.data Is Nothing OrElse a.data.Length = 0 Then Return False
            a.type = a.data(0)
            Dim d As Object = fDecodeAction(a)
            If d Is Nothing Then Return False
            If TypeOf d Is sT_Action_Execute_Other_Actions Then
                Return DirectCast(d, sT_Action_Execute_Other_Actions).actions.All(Function(x) x >= 1 AndAlso x <= NeoConfig.events.aCount AndAlso x <> selfId)
            End If
            Return True
        End Function

        Public Function foSetClearAction(ByVal id As Byte) As Collection
            If Not CanEdit() Then Return EditRefused()
            If id < 1 OrElse id > NeoConfig.events.aCount OrElse NeoConfig.events.aInstalled(id - 1).in_use Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            RemoveItems(NeoConfig.events, New HashSet(Of String), New HashSet(Of Integer), New HashSet(Of Integer) From {id}, New HashSet(Of Integer))
            Return EventsChanged()
        End Function

        Public Function foSetClearAllActions() As Collection
            If Not CanEdit() Then Return EditRefused()
            RemoveItems(NeoConfig.events, New HashSet(Of String), New HashSet(Of Integer), New HashSet(Of Integer)(Enumerable.Range(1, NeoConfig.events.aCount)), New HashSet(Of Integer))
            Return EventsChanged()
        End Function

        ''' <summary>
        ''' Installs an event: input condition, return type (1 single, 2 in-out with its output
        ''' condition, 3 action), partial execution, options, repetitions (0 loop), timeout, the
        ''' actions by id in the order they run.
        ''' </summary>
        Public Function foSetAddEvent(ByVal prio As Byte, ByVal condIn As Byte, ByVal condOut As Byte, ByVal ret As Byte, ByVal partialEvent As Boolean,
                                      ByVal undoChanges As Boolean, ByVal vaEvent As Boolean, ByVal evacSequence As Boolean, ByVal rememberTrig As Boolean,
                                      ByVal repetitions As Byte, ByVal toMin As Byte, ByVal toSec As Byte, ByVal actions() As Byte,
                                      ByVal name As String, ByVal desc As String, ByVal enabled As Boolean) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim e As New sT_EVENT
            If Not BuildEvent(e, prio, condIn, condOut, ret, partialEvent, undoChanges, vaEvent, evacSequence, rememberTrig, repetitions, toMin, toSec, actions, name, desc, enabled) Then
                Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            End If
            e.uiid = CUShort(If(NeoConfig.events.eInstalled.Length = 0, 1, NeoConfig.events.eInstalled.Max(Function(x) CInt(x.uiid)) + 1) And &HFFFF)
            NeoConfig.events.eInstalled = NeoConfig.events.eInstalled.Concat({e}).ToArray()
            Return EventsChanged()
        End Function

        Public Function foSetEditEvent(ByVal id As Byte, ByVal prio As Byte, ByVal condIn As Byte, ByVal condOut As Byte, ByVal ret As Byte, ByVal partialEvent As Boolean,
                                       ByVal undoChanges As Boolean, ByVal vaEvent As Boolean, ByVal evacSequence As Boolean, ByVal rememberTrig As Boolean,
                                       ByVal repetitions As Byte, ByVal toMin As Byte, ByVal toSec As Byte, ByVal actions() As Byte,
                                       ByVal name As String, ByVal desc As String, ByVal enabled As Boolean) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim e As New sT_EVENT
            If id < 1 OrElse id > NeoConfig.events.eCount OrElse
               Not BuildEvent(e, prio, condIn, condOut, ret, partialEvent, undoChanges, vaEvent, evacSequence, rememberTrig, repetitions, toMin, toSec, actions, name, desc, enabled) Then
                Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            End If
            e.uiid = NeoConfig.events.eInstalled(id - 1).uiid
            e.lastExecution = NeoConfig.events.eInstalled(id - 1).lastExecution
            NeoConfig.events.eInstalled(id - 1) = e
            Return EventsChanged()
        End Function

        Private Function BuildEvent(ByRef e As sT_EVENT, ByVal prio As Byte, ByVal condIn As Byte, ByVal condOut As Byte, ByVal ret As Byte, ByVal partialEvent As Boolean,
                                    ByVal undoChanges As Boolean, ByVal vaEvent As Boolean, ByVal evacSequence As Boolean, ByVal rememberTrig As Boolean,
                                    ByVal repetitions As Byte, ByVal toMin As Byte, ByVal toSec As Byte, ByVal actions() As Byte,
                                    ByVal name As String, ByVal desc As String, ByVal enabled As Boolean) As Boolean
            Dim ev As sNEO240EN_EVENTS_STATUS = NeoConfig.events
            If condIn < 1 OrElse condIn > ev.cCount OrElse ret < 1 OrElse ret > 3 OrElse toSec > 59 Then Return False
            If ret = 2 AndAlso (condOut < 1 OrElse condOut > ev.cCount) Then Return False
            If actions Is Nothing OrElse actions.Length = 0 OrElse actions.Any(Function(a) a < 1 OrElse a > ev.aCount) Then Return False
            e = New sT_EVENT With {.prio = prio, .cond_in = condIn, .cond_out = If(ret = 2, condOut, CByte(0)), .ret = ret, .partialEvent = partialEvent,
                .undoChanges = undoChanges, .vaEvent = vaEvent, .evacSequence = vaEvent AndAlso evacSequence, .rememberTrig = rememberTrig,
                .repetitions = repetitions, .to_min = toMin, .to_sec = toSec, .actions = CType(actions.Clone(), Byte()),
                .name = If(name, ""), .desc = If(desc, ""), .enabled = enabled}
            Return True
        End Function

        Public Function foSetEventEnable(ByVal enable As Boolean, ByVal id As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If id < 1 OrElse id > NeoConfig.events.eCount Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.events.eInstalled(id - 1).enabled = enable
            Return EventsChanged()
        End Function

        ''' <summary>Runs event id by hand (not in the editor mode) until it is stopped or its timeout ends.</summary>
        Public Function foSetEventLaunch(ByVal id As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If EventManagerEditModeActive Then Return Result(NEO_RESULT.NEO_ERROR)
            If id < 1 OrElse id > NeoConfig.events.eCount Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim now As Date = Date.Now + NeoConfig.clockOffset
            SyncLock NeoConfig.eventsLaunched
                NeoConfig.eventsLaunched(NeoConfig.events.eInstalled(id - 1).uiid) = now
            End SyncLock
            NeoConfig.events.eInstalled(id - 1).lastExecution = now
            RefreshEventsRuntime()
            Return EventsChanged()
        End Function

        Public Function foSetEventKill(ByVal id As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If EventManagerEditModeActive Then Return Result(NEO_RESULT.NEO_ERROR)
            If id < 1 OrElse id > NeoConfig.events.eCount Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            SyncLock NeoConfig.eventsLaunched
                NeoConfig.eventsLaunched.Remove(NeoConfig.events.eInstalled(id - 1).uiid)
            End SyncLock
            RefreshEventsRuntime()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Public Function foSetClearEvent(ByVal id As Byte) As Collection
            If Not CanEdit() Then Return EditRefused()
            If id < 1 OrElse id > NeoConfig.events.eCount OrElse NeoConfig.events.eInstalled(id - 1).in_use Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            RemoveItems(NeoConfig.events, New HashSet(Of String), New HashSet(Of Integer), New HashSet(Of Integer), New HashSet(Of Integer) From {id})
            Return EventsChanged()
        End Function

        Public Function foSetClearAllEvents() As Collection
            If Not CanEdit() Then Return EditRefused()
            RemoveItems(NeoConfig.events, New HashSet(Of String), New HashSet(Of Integer), New HashSet(Of Integer), New HashSet(Of Integer)(Enumerable.Range(1, NeoConfig.events.eCount)))
            Return EventsChanged()
        End Function

        ''' <summary>Clears every trigger, condition, action and event (and leaves the editor mode).</summary>
        Public Function foSetEventsFactoryReset() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.events = NewEventTables()
            NeoConfig.eventsEditBackup = Nothing
            SyncLock NeoConfig.eventsLaunched
                NeoConfig.eventsLaunched.Clear()
            End SyncLock
            Return EventsChanged()
        End Function

#End Region

#Region "References between items"

        ''' <summary>
        ''' Removes the items given (trigger codes, condition/action/event ids from 1) and what uses
        ''' them; the ids that stay move up and every reference follows.
        ''' </summary>
        Private Shared Sub RemoveItems(ByRef ev As sNEO240EN_EVENTS_STATUS, ByVal tDel As HashSet(Of String), ByVal cDel As HashSet(Of Integer),
                                       ByVal aDel As HashSet(Of Integer), ByVal eDel As HashSet(Of Integer))
            Dim more As Boolean = True
            Do While more
                more = False
                For i As Integer = 0 To ev.cInstalled.Length - 1
                    If Not cDel.Contains(i + 1) AndAlso CodesIn(ev.cInstalled(i).expr).Any(Function(c) tDel.Contains(c)) Then more = cDel.Add(i + 1) Or more
                Next
                For Each t As sT_TRIGGER In ev.tInstalled
                    Dim d As Object = fDecodeTrigger(t)
                    If Not tDel.Contains(t.code) AndAlso ((TypeOf d Is sT_Trigger_CONDITION AndAlso cDel.Contains(DirectCast(d, sT_Trigger_CONDITION).condId)) OrElse
                                                         (TypeOf d Is sT_Trigger_EVENT AndAlso eDel.Contains(DirectCast(d, sT_Trigger_EVENT).eventId))) Then
                        more = tDel.Add(t.code) Or more
                    End If
                Next
                For i As Integer = 0 To ev.aInstalled.Length - 1
                    Dim d As Object = fDecodeAction(ev.aInstalled(i))
                    If Not aDel.Contains(i + 1) AndAlso TypeOf d Is sT_Action_Execute_Other_Actions AndAlso
                       DirectCast(d, sT_Action_Execute_Other_Actions).actions.Any(Function(x) aDel.Contains(x)) Then more = aDel.Add(i + 1) Or more
                Next
                For i As Integer = 0 To ev.eInstalled.Length - 1
                    Dim e As sT_EVENT = ev.eInstalled(i)
                    If Not eDel.Contains(i + 1) AndAlso (cDel.Contains(e.cond_in) OrElse (e.ret = 2 AndAlso cDel.Contains(e.cond_out)) OrElse e.actions.Any(Function(x) aDel.Contains(x))) Then
                        more = eDel.Add(i + 1) Or more
                    End If
                Next
            Loop
            Dim cMap = Compaction(ev.cInstalled.Length, cDel)
            Dim aMap = Compaction(ev.aInstalled.Length, aDel)
            Dim eMap = Compaction(ev.eInstalled.Length, eDel)
            ev.tInstalled = ev.tInstalled.Where(Function(t) Not tDel.Contains(t.code)).ToArray()
            ev.cInstalled = ev.cInstalled.Where(Function(c, i) Not cDel.Contains(i + 1)).ToArray()
            ev.aInstalled = ev.aInstalled.Where(Function(a, i) Not aDel.Contains(i + 1)).ToArray()
            ev.eInstalled = ev.eInstalled.Where(Function(e, i) Not eDel.Contains(i + 1)).ToArray()
            Remap(ev, Function(c) cMap(c), Function(a) aMap(a), Function(e) eMap(e))
        End Sub

        ''' <summary>Old id (from 1) to new id once the given ones are gone (0 for those).</summary>
        Private Shared Function Compaction(ByVal count As Integer, ByVal gone As HashSet(Of Integer)) As Dictionary(Of Integer, Integer)
            Dim map As New Dictionary(Of Integer, Integer) From {{0, 0}}
            Dim n As Integer = 0
            For id As Integer = 1 To count
                If gone.Contains(id) Then
                    map(id) = 0
                Else
                    n += 1
                    map(id) = n
                End If
            Next
            Return map
        End Function

        ''' <summary>Rewrites every reference to a condition, action or event id through the maps.</summary>
        Private Shared Sub Remap(ByRef ev As sNEO240EN_EVENTS_STATUS, ByVal cMap As Func(Of Integer, Integer), ByVal aMap As Func(Of Integer, Integer), ByVal eMap As Func(Of Integer, Integer))
            For i As Integer = 0 To ev.tInstalled.Length - 1
                Dim d As Object = fDecodeTrigger(ev.tInstalled(i))
                Dim t As sT_TRIGGER = ev.tInstalled(i)
                If TypeOf d Is sT_Trigger_CONDITION Then
                    Dim x = DirectCast(d, sT_Trigger_CONDITION)
                    x.condId = CByte(cMap(x.condId))
                    EncodeTrigger(x, t)
                ElseIf TypeOf d Is sT_Trigger_EVENT Then
                    Dim x = DirectCast(d, sT_Trigger_EVENT)
                    x.eventId = CByte(eMap(x.eventId))
                    EncodeTrigger(x, t)
                End If
                t.code = ev.tInstalled(i).code
                t.type = ev.tInstalled(i).type
                ev.tInstalled(i) = t
            Next
            For i As Integer = 0 To ev.aInstalled.Length - 1
                Dim d As Object = fDecodeAction(ev.aInstalled(i))
                If TypeOf d Is sT_Action_Execute_Other_Actions Then
                    Dim x = DirectCast(d, sT_Action_Execute_Other_Actions)
                    x.actions = x.actions.Select(Function(a) CUShort(aMap(a))).Where(Function(a) a > 0).ToArray()
                    ev.aInstalled(i).data = EncodeAction(x)
                End If
            Next
            For i As Integer = 0 To ev.eInstalled.Length - 1
                ev.eInstalled(i).cond_in = CByte(cMap(ev.eInstalled(i).cond_in))
                ev.eInstalled(i).cond_out = CByte(cMap(ev.eInstalled(i).cond_out))
                ev.eInstalled(i).actions = ev.eInstalled(i).actions.Select(Function(a) CByte(aMap(a))).Where(Function(a) a > 0).ToArray()
            Next
        End Sub

        ''' <summary>
        ''' Adds every item of another set of tables after the ones there: ids move past them, codes of
        ''' triggers get the next free number of their letter (a GPIO input already installed keeps
        ''' the one installed) and every reference follows.
        ''' </summary>
        Private Shared Sub Aggregate(ByRef ev As sNEO240EN_EVENTS_STATUS, ByVal more As sNEO240EN_EVENTS_STATUS)
            Dim cOff As Integer = ev.cInstalled.Length, aOff As Integer = ev.aInstalled.Length, eOff As Integer = ev.eInstalled.Length
            Remap(more, Function(c) If(c = 0, 0, c + cOff), Function(a) If(a = 0, 0, a + aOff), Function(e) If(e = 0, 0, e + eOff))
            Dim codes = InstalledCodes(ev)
            Dim codeMap As New Dictionary(Of String, String)
            Dim triggers As New List(Of sT_TRIGGER)(ev.tInstalled)
            For Each t As sT_TRIGGER In more.tInstalled
                Dim newCode As String = If(t.code(0) = "G"c, t.code, NextCode(codes, t.code(0)))
                If newCode Is Nothing Then Continue For
                codeMap(t.code) = newCode
                If codes.Contains(newCode) Then Continue For
                codes.Add(newCode)
                t.code = newCode
                triggers.Add(t)
            Next
            ev.tInstalled = triggers.ToArray()
            ev.cInstalled = ev.cInstalled.Concat(more.cInstalled.Select(Function(c)
                                                                            c.expr = MapCodes(c.expr, codeMap)
                                                                            Return c
                                                                        End Function)).ToArray()
            ev.aInstalled = ev.aInstalled.Concat(more.aInstalled).ToArray()
            Dim uiid As Integer = If(ev.eInstalled.Length = 0, 0, ev.eInstalled.Max(Function(x) CInt(x.uiid)))
            ev.eInstalled = ev.eInstalled.Concat(more.eInstalled.Select(Function(e)
                                                                            uiid += 1
                                                                            e.uiid = CUShort(uiid And &HFFFF)
                                                                            Return e
                                                                        End Function)).ToArray()
        End Sub

#End Region

#Region "Runtime"

        ''' <summary>
        ''' What is active now on the device: date, time and system-state triggers from its clock and
        ''' status, condition and event triggers from their condition or event (the other inputs are
        ''' not played by this stand-in and stay inactive); the enabled conditions that hold; the
        ''' enabled events whose input condition holds; the events launched by hand still running.
        ''' </summary>
        Private Sub RefreshEventsRuntime()
            Dim ev As sNEO240EN_EVENTS_STATUS = NeoConfig.events
            Dim now As Date = Date.Now + NeoConfig.clockOffset
            Dim running As New List(Of Byte)
            SyncLock NeoConfig.eventsLaunched
                For Each e As sT_EVENT In ev.eInstalled
                    Dim start As Date
                    If Not NeoConfig.eventsLaunched.TryGetValue(e.uiid, start) Then Continue For
                    Dim timeout As Integer = e.to_min * 60 + e.to_sec
                    If timeout > 0 AndAlso (now - start).TotalSeconds >= timeout Then
                        NeoConfig.eventsLaunched.Remove(e.uiid)
                    Else
                        running.Add(e.id)
                    End If
                Next
            End SyncLock
            Dim activeCodes As New HashSet(Of String)
            Dim activeConds As New HashSet(Of Integer)
            ' Twice: condition triggers follow the conditions of the first pass.
            For pass As Integer = 1 To 2
                For Each t As sT_TRIGGER In ev.tInstalled
                    If TriggerActive(fDecodeTrigger(t), now, activeConds, running) Then activeCodes.Add(t.code)
                Next
                activeConds.Clear()
                For Each c As sT_CONDITION In ev.cInstalled
                    Dim p As Integer = 0
                    If c.enabled AndAlso EvalOr(c.expr, p, Function(code) activeCodes.Contains(code)).GetValueOrDefault() Then activeConds.Add(c.id)
                Next
            Next
            ev.tActive = ev.tInstalled.Where(Function(t) activeCodes.Contains(t.code)).Select(Function(t) t.code).ToArray()
            ev.cActive = activeConds.Select(Function(c) CByte(c)).ToArray()
            ev.eActive = ev.eInstalled.Where(Function(e) e.enabled AndAlso activeConds.Contains(e.cond_in)).Select(Function(e) e.id).ToArray()
            ev.eInExecution = running.ToArray()
            NeoConfig.events = ev
        End Sub

        Private Function TriggerActive(ByVal d As Object, ByVal now As Date, ByVal activeConds As HashSet(Of Integer), ByVal running As List(Of Byte)) As Boolean
            If TypeOf d Is sT_Trigger_DATE Then
                Dim x = DirectCast(d, sT_Trigger_DATE)
                Select Case ChrW(x.subType)
                    Case "S"c : Return (x.startY = 0 OrElse x.startY = now.Year) AndAlso (x.startM = 0 OrElse x.startM = now.Month) AndAlso (x.startD = 0 OrElse x.startD = now.Day)
                    Case "P"c : Return now.Date >= New Date(x.startY, x.startM, x.startD) AndAlso now.Date <= New Date(x.finishY, x.finishM, x.finishD)
                    Case Else : Return x.dow.Contains(CByte(now.DayOfWeek))
                End Select
            ElseIf TypeOf d Is sT_Trigger_TIME Then
                Dim x = DirectCast(d, sT_Trigger_TIME)
                Dim t As Integer = CInt(Math.Floor(now.TimeOfDay.TotalSeconds))
                Dim start As Integer = x.startH * 3600 + x.startM * 60 + x.startS
                Dim finish As Integer = x.finishH * 3600 + x.finishM * 60 + x.finishS
                If finish >= start Then Return t >= start AndAlso t <= finish
                Return t >= start OrElse t <= finish
            ElseIf TypeOf d Is sT_Trigger_SYS Then
                Dim x = DirectCast(d, sT_Trigger_SYS)
                Dim st As sNEO240EN_SYSTEM_STATUS = NeoConfig.systemStatus
                Dim states() As Boolean = {st.EMG_Active, st.FLT_Active, st.DIS_Active, st.Test_Mode}
                Dim isOn As Boolean = states(x.type - 1)
                Return isOn = (x.act = 1)
            ElseIf TypeOf d Is sT_Trigger_CONDITION Then
                Return activeConds.Contains(DirectCast(d, sT_Trigger_CONDITION).condId)
            ElseIf TypeOf d Is sT_Trigger_EVENT Then
                Dim x = DirectCast(d, sT_Trigger_EVENT)
                Return running.Contains(x.eventId) = (x.activation = 1)
            End If
            Return False
        End Function

#End Region

#Region "Files"

        Private Shared ReadOnly EVENTS_FILE_MAGIC() As Byte = Encoding.ASCII.GetBytes("NEOEVT")
        Private Const EVENTS_FILE_VERSION As Byte = 1

        ''' <summary>The tables (installed items, no runtime) as bytes.</summary>
        Private Shared Function EncodeTables(ByVal ev As sNEO240EN_EVENTS_STATUS) As Byte()
            Dim ms As New MemoryStream
            Dim w As New BinaryWriter(ms)
            w.Write(CByte(ev.tInstalled.Length))
            For Each t As sT_TRIGGER In ev.tInstalled
                WriteText(w, t.code) : w.Write(t.type) : WriteBytes(w, t.data) : WriteText(w, t.name) : WriteText(w, t.desc)
            Next
            w.Write(CByte(ev.cInstalled.Length))
            For Each c As sT_CONDITION In ev.cInstalled
                w.Write(c.enabled) : WriteText(w, c.expr) : WriteText(w, c.name) : WriteText(w, c.desc)
            Next
            w.Write(CByte(ev.aInstalled.Length))
            For Each a As sT_ACTION In ev.aInstalled
                WriteBytes(w, a.data) : WriteText(w, a.name) : WriteText(w, a.desc)
            Next
            w.Write(CByte(ev.eInstalled.Length))
            For Each e As sT_EVENT In ev.eInstalled
                w.Write(e.uiid) : w.Write(e.enabled) : w.Write(e.prio) : w.Write(e.cond_in) : w.Write(e.cond_out) : w.Write(e.ret)
                w.Write(e.partialEvent) : w.Write(e.undoChanges) : w.Write(e.vaEvent) : w.Write(e.evacSequence) : w.Write(e.rememberTrig)
                w.Write(e.repetitions) : w.Write(e.to_min) : w.Write(e.to_sec) : WriteBytes(w, e.actions) : w.Write(e.lastExecution.Ticks)
                WriteText(w, e.name) : WriteText(w, e.desc)
            Next
            Return ms.ToArray()
        End Function

        ''' <summary>Tables back from EncodeTables' bytes; InvalidDataException when they don't read as such.</summary>
        Private Shared Function DecodeTables(ByVal bytes() As Byte) As sNEO240EN_EVENTS_STATUS
            Dim ev As sNEO240EN_EVENTS_STATUS = NewEventTables()
            Try
                Dim r As New BinaryReader(New MemoryStream(bytes))
                ev.tInstalled = New sT_TRIGGER(r.ReadByte() - 1) {}
                For i As Integer = 0 To ev.tInstalled.Length - 1
                    ev.tInstalled(i) = New sT_TRIGGER With {.code = ReadText(r), .type = r.ReadByte(), .data = ReadBytes(r), .name = ReadText(r), .desc = ReadText(r)}
                    Dim d As Object = fDecodeTrigger(ev.tInstalled(i))
                    Dim again As New sT_TRIGGER
                    If d Is Nothing OrElse ev.tInstalled(i).code.Length <> 3 OrElse AscW(ev.tInstalled(i).code(0)) <> ev.tInstalled(i).type OrElse Not EncodeTrigger(d, again) Then
                        Throw New InvalidDataException("trigger " & (i + 1))
                    End If
                Next
                ev.cInstalled = New sT_CONDITION(r.ReadByte() - 1) {}
                For i As Integer = 0 To ev.cInstalled.Length - 1
                    ev.cInstalled(i) = New sT_CONDITION With {.enabled = r.ReadBoolean(), .expr = ReadText(r), .name = ReadText(r), .desc = ReadText(r)}
                Next
                ev.aInstalled = New sT_ACTION(r.ReadByte() - 1) {}
                For i As Integer = 0 To ev.aInstalled.Length - 1
                    ev.aInstalled(i) = New sT_ACTION With {.data = ReadBytes(r), .name = ReadText(r), .desc = ReadText(r)}
                    If ev.aInstalled(i).data.Length = 0 OrElse fDecodeAction(ev.aInstalled(i)) Is Nothing Then Throw New InvalidDataException("action " & (i + 1))
                    ev.aInstalled(i).type = ev.aInstalled(i).data(0)
                Next
                ev.eInstalled = New sT_EVENT(r.ReadByte() - 1) {}
                For i As Integer = 0 To ev.eInstalled.Length - 1
                    ev.eInstalled(i) = New sT_EVENT With {.uiid = r.ReadUInt16(), .enabled = r.ReadBoolean(), .prio = r.ReadByte(), .cond_in = r.ReadByte(), .cond_out = r.ReadByte(),
                        .ret = r.ReadByte(), .partialEvent = r.ReadBoolean(), .undoChanges = r.ReadBoolean(), .vaEvent = r.ReadBoolean(), .evacSequence = r.ReadBoolean(),
                        .rememberTrig = r.ReadBoolean(), .repetitions = r.ReadByte(), .to_min = r.ReadByte(), .to_sec = r.ReadByte(), .actions = ReadBytes(r),
                        .lastExecution = New Date(r.ReadInt64()), .name = ReadText(r), .desc = ReadText(r)}
                Next
                If r.BaseStream.Position <> r.BaseStream.Length Then Throw New InvalidDataException("trailing bytes")
            Catch ex As Exception When TypeOf ex Is EndOfStreamException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is IOException
                Throw New InvalidDataException("event tables", ex)
            End Try
            Recount(ev)
            Return ev
        End Function

        ''' <summary>File: "NEOEVT", version, the tables' length and bytes, their byte sum.</summary>
        Private Shared Sub WriteEventsFile(ByVal ev As sNEO240EN_EVENTS_STATUS, ByVal fileName As String)
            Dim body() As Byte = EncodeTables(ev)
            Using w As New BinaryWriter(File.Create(fileName))
                w.Write(EVENTS_FILE_MAGIC) : w.Write(EVENTS_FILE_VERSION) : w.Write(body.Length) : w.Write(body) : w.Write(ByteSum(body))
            End Using
        End Sub

        Private Shared Function ReadEventsFile(ByVal fileName As String) As sNEO240EN_EVENTS_STATUS
            Dim bytes() As Byte = File.ReadAllBytes(fileName)
            Dim head As Integer = EVENTS_FILE_MAGIC.Length + 1 + 4
            If bytes.Length < head + 4 OrElse Not bytes.Take(EVENTS_FILE_MAGIC.Length).SequenceEqual(EVENTS_FILE_MAGIC) OrElse bytes(EVENTS_FILE_MAGIC.Length) <> EVENTS_FILE_VERSION Then
                Throw New InvalidDataException("not an events file")
            End If
            Dim length As Integer = BitConverter.ToInt32(bytes, EVENTS_FILE_MAGIC.Length + 1)
            If length < 0 OrElse length <> bytes.Length - head - 4 Then Throw New InvalidDataException("length")
            Dim body() As Byte = bytes.Skip(head).Take(length).ToArray()
            If BitConverter.ToUInt32(bytes, head + length) <> ByteSum(body) Then Throw New InvalidDataException("sum")
            Return DecodeTables(body)
        End Function

        Private Shared Function ByteSum(ByVal b() As Byte) As UInteger
            Dim sum As ULong = 0
            For Each x As Byte In b
                sum += x
            Next
            Return CUInt(sum And &HFFFFFFFFUL)
        End Function

        ''' <summary>The collection result of a file operation, the exception giving the error.</summary>
        Private Shared Function FileResult(ByVal work As System.Action) As Collection
            Try
                work()
                Return Result(NEO_RESULT.NEO_SUCCESS)
            Catch ex As FileNotFoundException
                Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            Catch ex As DirectoryNotFoundException
                Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            Catch ex As InvalidDataException
                Return Result(NEO_RESULT.RESUL_INVALID_FILE)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                Return Result(NEO_RESULT.NEO_ERROR)
            End Try
        End Function

        ''' <summary>Writes the given tables to an events file.</summary>
        Public Function fEncodeEventManager(ByVal ev As sNEO240EN_EVENTS_STATUS, ByVal fileName As String) As Collection
            Return FileResult(Sub() WriteEventsFile(ev, fileName))
        End Function

        ''' <summary>Writes the tables being edited (or the device's, outside the editor mode) to an events file.</summary>
        Public Function fEncodeOfflineEventManager(ByVal fileName As String) As Collection
            Return fEncodeEventManager(NeoConfig.events, fileName)
        End Function

        ''' <summary>In the editor mode: the tables being edited become the file's.</summary>
        Public Function fDecodeOfflineEventManager(ByVal fileName As String) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim ev As sNEO240EN_EVENTS_STATUS = Nothing
            Dim r As Collection = FileResult(Sub() ev = ReadEventsFile(fileName))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.events = ev
            Return EventsChanged()
        End Function

        ''' <summary>Writes the device's tables (the ones kept, while the editor mode is on) to an events file.</summary>
        Public Function foExportEventConfiguration(ByVal fileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim ev As sNEO240EN_EVENTS_STATUS = If(EventManagerEditModeActive, DecodeTables(NeoConfig.eventsEditBackup), NeoConfig.events)
            Return fEncodeEventManager(ev, fileName)
        End Function

        ''' <summary>Outside the editor mode: the device's tables become the file's.</summary>
        Public Function foImportEventConfiguration(ByVal fileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If EventManagerEditModeActive Then Return Result(NEO_RESULT.NEO_ERROR)
            Dim ev As sNEO240EN_EVENTS_STATUS = Nothing
            Dim r As Collection = FileResult(Sub() ev = ReadEventsFile(fileName))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.events = ev
            SyncLock NeoConfig.eventsLaunched
                NeoConfig.eventsLaunched.Clear()
            End SyncLock
            Return EventsChanged()
        End Function

        ''' <summary>True when the file is an events file this driver reads.</summary>
        Public Function CheckValidExportedEventsFile(ByVal fileName As String) As Boolean
            Return FileResult(Sub() ReadEventsFile(fileName))("state") = NEO_RESULT.NEO_SUCCESS
        End Function

        ''' <summary>In the editor mode: adds the file's items after the ones being edited.</summary>
        Public Function fAggregateEventsFromFile(ByVal fileName As String) As Collection
            If Not CanEdit() Then Return EditRefused()
            Dim more As sNEO240EN_EVENTS_STATUS = Nothing
            Dim r As Collection = FileResult(Sub() more = ReadEventsFile(fileName))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Aggregate(NeoConfig.events, more)
            Return EventsChanged()
        End Function

#End Region

    End Class
End Namespace
