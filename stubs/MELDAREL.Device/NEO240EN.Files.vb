' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): firmware update, SD card files, logs.
' The formats below are the stand-in's own, not the maker's.
' - SD cards: the device has an ETX card and a frontal card (the frontal one only on a master),
'   each a set of named files. They outlive a factory reset. File transfers run on another thread
'   and report through udp_file_transfer_ok / _error / _denied / _aborted.
' - Firmware image: "NEOFWIMG", kind (1 ETX, 2 frontal, 3 bundle, 4 AES module), flags (bit 0: NEO+
'   series), highest MCU hardware revision it supports, count + the NEO_DEVICE_MODELS codes it fits,
'   length + ASCII model name, 4 version bytes (vAA.BB.CC.DD, 0xFF = XX), length (Int32) + payload,
'   CRC-32 of everything before it. NEO+ images carry an info card inside the payload, which the
'   program finds by its "INFOCARD" mark (see InfocardExtractor in the program).
' - Logs: the device keeps its logs as files on its ETX card (LOGERR/LOGEMG/LOGFLT/LOGDIS/LOGCON.LOG):
'   "NEOLOG", format 1, log type (11 FLT, 22 EMG, 33 DIS, 44 ERR, 55 connections), entry count
'   (Int32), then per entry: device time (Int64, Date.ToBinary), event code, length (UInt16) + UTF-8
'   argument. It logs connects and disconnects, settings changed, resets and factory resets,
'   firmware updates, SD formats, cleared logs, and EMG/FLT/DIS going on and off.
Imports System.IO
Imports System.Text

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types"

        Public Enum UDP_TRANSFER_DENIED_REASONS
            NONE = 0
            TRANSFER_DENIED_NOEXIST = 1
            TRANSFER_DENIED_READ_ERROR = 2
            TRANSFER_DENIED_BUSY = 3
            TRANSFER_DENIED_UNESPECIFIED = 4
        End Enum

        Public Structure sNEO240EN_FILE_TRANSFER_STATUS
            Dim sending As Boolean
            Dim recieving As Boolean
            ''' <summary>0 to 100.</summary>
            Dim progress As Integer
            Dim elapsedTime As TimeSpan
            Dim remoteFileName As String
        End Structure

        ''' <summary>One decoded log entry.</summary>
        Public Class sNEO240EN_LOG_ENTRY
            Public fecha As Date
            Public text As String
            ''' <summary>The log it comes from: 11 FLT, 22 EMG, 33 DIS, 44 ERR, 55 connections.</summary>
            Public logType As Byte
            Public code As Byte
        End Class

        Public Event firmware_update_result(ByVal ok As Boolean)
        Public Event udp_file_transfer_ok()
        Public Event udp_file_transfer_error()
        Public Event udp_file_transfer_denied(ByVal reason As UDP_TRANSFER_DENIED_REASONS)
        Public Event udp_file_transfer_aborted()
        Public Event unplug_to_finish_fw_update()
        Public Event device_reset_occurred()
        Public Event evSdFormatResult(ByVal success As Boolean, ByVal sdCardId As Byte)

        Private Const SD_ETX As Byte = 1
        Private Const SD_FRONTAL As Byte = 2
        Private Const SD_CAPACITY As Long = 32L * 1024 * 1024

        ''' <summary>The device's two SD cards: file name to content.</summary>
        Friend Class SD_CARDS
            Friend ReadOnly etx As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)
            Friend ReadOnly frontal As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)
            Friend Sub New()
                CreateMissingLogs(etx)
            End Sub
        End Class

        Partial Public Class NEO_CONFIG
            Friend sdCards As New SD_CARDS()
            ''' <summary>EMG, FLT and DIS as the device last logged them.</summary>
            Friend loggedEmg, loggedFlt, loggedDis As Boolean
        End Class

        ''' <summary>The configuration each device key was last seen with (a new one means a factory reset).</summary>
        Private Shared ReadOnly lastConfigs As New Dictionary(Of String, NEO_CONFIG)

#End Region

#Region "Device log"

        Private Const LOG_FLT As Byte = 11
        Private Const LOG_EMG As Byte = 22
        Private Const LOG_DIS As Byte = 33
        Private Const LOG_ERR As Byte = 44
        Private Const LOG_CON As Byte = 55
        Private Shared ReadOnly LOG_TYPES() As Byte = {LOG_FLT, LOG_EMG, LOG_DIS, LOG_ERR, LOG_CON}
        Private Const LOG_MAX_ENTRIES As Integer = 5000

        Private Enum LOG_CODES As Byte
            CONNECT = 1
            DISCONNECT = 2
            SETTINGS = 3
            RESET = 4
            FACTORY_RESET = 5
            FW_UPDATE = 6
            FW_REFUSED = 7
            SD_FORMAT = 8
            LOG_CLEARED = 9
            STATE_ON = 10
            STATE_OFF = 11
        End Enum

        Private Structure LOG_RECORD
            Dim time As Date
            Dim code As Byte
            Dim arg As String
        End Structure

        Private Shared ReadOnly LOG_MAGIC() As Byte = Encoding.ASCII.GetBytes("NEOLOG")

        Friend Shared Function LogFileName(ByVal logType As Byte) As String
            Select Case logType
                Case LOG_FLT : Return "LOGFLT.LOG"
                Case LOG_EMG : Return "LOGEMG.LOG"
                Case LOG_DIS : Return "LOGDIS.LOG"
                Case LOG_CON : Return "LOGCON.LOG"
                Case Else : Return "LOGERR.LOG"
            End Select
        End Function

        Private Shared Function LogName(ByVal logType As Byte) As String
            Select Case logType
                Case LOG_FLT : Return "FLT (faults)"
                Case LOG_EMG : Return "EMG (emergencies)"
                Case LOG_DIS : Return "DIS (disablements)"
                Case LOG_ERR : Return "ERR (system events)"
                Case LOG_CON : Return "CON (connections)"
                Case Else : Return "unknown"
            End Select
        End Function

        Private Shared Sub CreateMissingLogs(ByVal card As Dictionary(Of String, Byte()))
            For Each t As Byte In LOG_TYPES
                If Not card.ContainsKey(LogFileName(t)) Then card(LogFileName(t)) = EncodeLog(t, New List(Of LOG_RECORD))
            Next
        End Sub

        Private Shared Function EncodeLog(ByVal logType As Byte, ByVal records As List(Of LOG_RECORD)) As Byte()
            Using ms As New MemoryStream(), w As New BinaryWriter(ms)
                w.Write(LOG_MAGIC)
                w.Write(CByte(1))
                w.Write(logType)
                w.Write(records.Count)
                For Each r As LOG_RECORD In records
                    Dim arg() As Byte = Encoding.UTF8.GetBytes(If(r.arg, ""))
                    w.Write(r.time.ToBinary())
                    w.Write(r.code)
                    w.Write(CUShort(arg.Length))
                    w.Write(arg)
                Next
                w.Flush()
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Reads a log file's bytes; Nothing when they are not a log.</summary>
        Private Shared Function DecodeLog(ByVal data() As Byte, ByRef logType As Byte) As List(Of LOG_RECORD)
            If data Is Nothing OrElse data.Length < 12 Then Return Nothing
            For i As Integer = 0 To LOG_MAGIC.Length - 1
                If data(i) <> LOG_MAGIC(i) Then Return Nothing
            Next
            Try
                Using r As New BinaryReader(New MemoryStream(data))
                    r.ReadBytes(LOG_MAGIC.Length)
                    If r.ReadByte() <> 1 Then Return Nothing
                    logType = r.ReadByte()
                    Dim count As Integer = r.ReadInt32()
                    If count < 0 Then Return Nothing
                    Dim list As New List(Of LOG_RECORD)
                    For i As Integer = 1 To count
                        Dim rec As New LOG_RECORD
                        rec.time = Date.FromBinary(r.ReadInt64())
                        rec.code = r.ReadByte()
                        Dim n As Integer = r.ReadUInt16()
                        Dim arg() As Byte = r.ReadBytes(n)
                        If arg.Length <> n Then Return Nothing
                        rec.arg = Encoding.UTF8.GetString(arg)
                        list.Add(rec)
                    Next
                    Return list
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Shared Function LogText(ByVal code As Byte, ByVal arg As String) As String
            Select Case code
                Case LOG_CODES.CONNECT : Return "Connection from " & arg
                Case LOG_CODES.DISCONNECT : Return "Disconnection of " & arg
                Case LOG_CODES.SETTINGS : Return "Settings changed: " & arg
                Case LOG_CODES.RESET : Return "Device reset (" & arg & ")"
                Case LOG_CODES.FACTORY_RESET : Return "Factory configuration loaded"
                Case LOG_CODES.FW_UPDATE : Return "Firmware updated: " & arg
                Case LOG_CODES.FW_REFUSED : Return "Firmware update refused: " & arg
                Case LOG_CODES.SD_FORMAT : Return arg & " SD card formatted"
                Case LOG_CODES.LOG_CLEARED : Return "Log " & arg & " cleared"
                Case LOG_CODES.STATE_ON : Return arg & " activated"
                Case LOG_CODES.STATE_OFF : Return arg & " deactivated"
                Case Else : Return "Event " & code.ToString() & ": " & arg
            End Select
        End Function

        ''' <summary>The device writes one entry to one of its logs (on its ETX card), with its own clock.</summary>
        Private Sub AppendLog(ByVal logType As Byte, ByVal code As LOG_CODES, Optional ByVal arg As String = "")
            Dim cfg As NEO_CONFIG = NeoConfig
            Dim card As Dictionary(Of String, Byte()) = cfg.sdCards.etx
            SyncLock card
                Dim t As Byte
                Dim name As String = LogFileName(logType)
                Dim records As List(Of LOG_RECORD) = Nothing
                If card.ContainsKey(name) Then records = DecodeLog(card(name), t)
                If records Is Nothing Then records = New List(Of LOG_RECORD)
                records.Add(New LOG_RECORD With {.time = Date.Now + cfg.clockOffset, .code = code, .arg = arg})
                If records.Count > LOG_MAX_ENTRIES Then records.RemoveRange(0, records.Count - LOG_MAX_ENTRIES)
                card(name) = EncodeLog(logType, records)
            End SyncLock
        End Sub

        Private Function ClientText() As String
            Return If(String.IsNullOrEmpty(clientTag), "client", clientTag) & " (" & clientEndPoint.ToString() & ")"
        End Function

        ''' <summary>A new link: the device takes the client, logs it, and tells a factory reset since the last link.</summary>
        Private Sub OnLinked(ByVal clientName As String)
            TakeClient(clientName)
            Dim previous As NEO_CONFIG = Nothing
            SyncLock lastConfigs
                If lastConfigs.TryGetValue(deviceKey, previous) AndAlso previous IsNot NeoConfig Then
                    NeoConfig.sdCards = previous.sdCards
                    AppendLog(LOG_ERR, LOG_CODES.FACTORY_RESET)
                End If
                lastConfigs(deviceKey) = NeoConfig
            End SyncLock
            AppendLog(LOG_CON, LOG_CODES.CONNECT, ClientText())
        End Sub

        Private Sub OnUnlinking()
            clientExclusive = False
            AppendLog(LOG_CON, LOG_CODES.DISCONNECT, ClientText())
        End Sub

        ''' <summary>A set request from this link changed the device: it logs what changed.</summary>
        Private Sub OnChanged(ByVal areas() As NEO_DATA_VERSIONS)
            If Not _connected Then Return
            CountRequest()
            For Each a As NEO_DATA_VERSIONS In areas
                AppendLog(LOG_ERR, LOG_CODES.SETTINGS, a.ToString())
            Next
            Dim cfg As NEO_CONFIG = NeoConfig
            With cfg.systemStatus
                If .EMG_Active <> cfg.loggedEmg Then AppendLog(LOG_EMG, If(.EMG_Active, LOG_CODES.STATE_ON, LOG_CODES.STATE_OFF), "Emergency")
                If .FLT_Active <> cfg.loggedFlt Then AppendLog(LOG_FLT, If(.FLT_Active, LOG_CODES.STATE_ON, LOG_CODES.STATE_OFF), "Fault")
                If .DIS_Active <> cfg.loggedDis Then AppendLog(LOG_DIS, If(.DIS_Active, LOG_CODES.STATE_ON, LOG_CODES.STATE_OFF), "Disablement")
                cfg.loggedEmg = .EMG_Active
                cfg.loggedFlt = .FLT_Active
                cfg.loggedDis = .DIS_Active
            End With
        End Sub

        ''' <summary>Decodes an event log file (FLT, EMG, DIS or ERR); Nothing when it is not one.</summary>
        Public Function foLogDecode(ByVal fileName As String) As Collection
            Return DecodeLogFile(fileName, False)
        End Function

        ''' <summary>Decodes a connections log file; Nothing when it is not one.</summary>
        Public Function foLogConnectionDecode(ByVal fileName As String) As Collection
            Return DecodeLogFile(fileName, True)
        End Function

        Private Shared Function DecodeLogFile(ByVal fileName As String, ByVal connections As Boolean) As Collection
            Dim data() As Byte
            Try
                data = File.ReadAllBytes(fileName)
            Catch ex As Exception
                Return Nothing
            End Try
            Dim logType As Byte
            Dim records As List(Of LOG_RECORD) = DecodeLog(data, logType)
            If records Is Nothing OrElse (logType = LOG_CON) <> connections Then Return Nothing
            Dim entries As New Collection
            For Each r As LOG_RECORD In records
                entries.Add(New sNEO240EN_LOG_ENTRY With {.fecha = r.time, .text = LogText(r.code, r.arg), .logType = logType, .code = r.code})
            Next
            Return entries
        End Function

        ''' <summary>The type of the log an entry comes from (11 FLT, 22 EMG, 33 DIS, 44 ERR, 55 CON).</summary>
        Public Function foSetLogType(ByVal entry As sNEO240EN_LOG_ENTRY) As Byte
            If entry Is Nothing Then Return 0
            Return entry.logType
        End Function

        ''' <summary>The header lines of a saved log text file, each ending in a line break.</summary>
        Public Sub neoBuildLogHeader(ByRef headerLines() As String, ByVal appTag As String, ByVal withDeviceInfo As Boolean, ByVal logId As Byte)
            Dim lines As New List(Of String)
            lines.Add(appTag & " - log file" & vbCrLf)
            lines.Add("Saved: " & Date.Now.ToString() & vbCrLf)
            lines.Add("Log: " & LogName(logId) & vbCrLf)
            If withDeviceInfo AndAlso _connected Then
                With NeoConfig.deviceInfo
                    lines.Add("Device: " & .modelo & "  serial " & .serial & vbCrLf)
                    lines.Add("Firmware: " & .ap_ver & vbCrLf)
                End With
                lines.Add("Address: " & String.Join(".", NeoConfig.ethConfig.ip) & vbCrLf)
            End If
            lines.Add(vbCrLf)
            headerLines = lines.ToArray()
        End Sub

#End Region

#Region "Live errors"

        Private Shared ReadOnly LOCAL_ERROR_TEXTS() As String = {
            "ETX SD card full", "Frontal SD card full", "Fault active", "Emergency active",
            "Disablement active", "Device running in safe mode"}
        Private Const LOCAL_ERRORS_COUNT As Integer = 32

        ''' <summary>The device's live error flags, one per GetLocalErrorText index; Nothing when not linked.</summary>
        Public Function foGetErrorsVector(ByVal timeoutMs As Integer) As Boolean()
            If Not _connected Then Return Nothing
            CountRequest()
            Dim v(LOCAL_ERRORS_COUNT - 1) As Boolean
            Dim cards As SD_CARDS = NeoConfig.sdCards
            v(0) = CardUsed(cards.etx) >= SD_CAPACITY
            v(1) = CardUsed(cards.frontal) >= SD_CAPACITY
            v(2) = NeoConfig.systemStatus.FLT_Active
            v(3) = NeoConfig.systemStatus.EMG_Active
            v(4) = NeoConfig.systemStatus.DIS_Active
            v(5) = NeoConfig.deviceInfo.safeModeActivated
            Return v
        End Function

        Public Shared Function GetLocalErrorText(ByVal index As Integer) As String
            If index >= 0 AndAlso index < LOCAL_ERROR_TEXTS.Length Then Return LOCAL_ERROR_TEXTS(index)
            Return "Local error " & index.ToString()
        End Function

#End Region

#Region "SD card files"

        Private Const TRANSFER_CHUNK As Integer = 1024
        ''' <summary>Pause per chunk: about 256 KB/s.</summary>
        Private Const TRANSFER_CHUNK_MS As Integer = 4

        Private transfer As sNEO240EN_FILE_TRANSFER_STATUS
        Private transferStart As Date
        Private transferAbort As Boolean
        Private transferBusy As Boolean

        Public ReadOnly Property FileTransferStatus As sNEO240EN_FILE_TRANSFER_STATUS
            Get
                Dim s As sNEO240EN_FILE_TRANSFER_STATUS = transfer
                If s.sending OrElse s.recieving Then s.elapsedTime = Date.Now - transferStart
                Return s
            End Get
        End Property

        Private Shared Function CardUsed(ByVal card As Dictionary(Of String, Byte())) As Long
            SyncLock card
                Return card.Values.Sum(Function(b) CLng(b.Length))
            End SyncLock
        End Function

        Private Function Card(ByVal id As Byte) As Dictionary(Of String, Byte())
            Return If(id = SD_ETX, NeoConfig.sdCards.etx, NeoConfig.sdCards.frontal)
        End Function

        ''' <summary>The frontal card is on the master's front panel only.</summary>
        Private Function HasCard(ByVal id As Byte) As Boolean
            Return id = SD_ETX OrElse NeoConfig.deviceInfo.master
        End Function

        Private Sub Later(ByVal work As Action)
            Threading.ThreadPool.QueueUserWorkItem(Sub(s) work())
        End Sub

        ''' <summary>
        ''' Moves data over the link on another thread, chunk by chunk, then calls done(True); an abort
        ''' stops it, raises udp_file_transfer_aborted and calls done(False). False when one runs already.
        ''' </summary>
        Private Function StartTransfer(ByVal sending As Boolean, ByVal remoteName As String, ByVal size As Integer, ByVal done As Action(Of Boolean)) As Boolean
            SyncLock Me
                If transferBusy Then Return False
                transferBusy = True
            End SyncLock
            transferAbort = False
            transferStart = Date.Now
            transfer = New sNEO240EN_FILE_TRANSFER_STATUS With {.sending = sending, .recieving = Not sending, .remoteFileName = remoteName}
            Dim worker As New Threading.Thread(
                Sub()
                    Dim moved As Integer = 0
                    Dim completed As Boolean = True
                    Do
                        If transferAbort OrElse Not _connected Then
                            completed = False
                            Exit Do
                        End If
                        CountRequest()
                        moved = Math.Min(size, moved + TRANSFER_CHUNK)
                        transfer.progress = If(size = 0, 100, CInt(moved * 100L \ size))
                        Threading.Thread.Sleep(TRANSFER_CHUNK_MS)
                    Loop While moved < size
                    transfer.sending = False
                    transfer.recieving = False
                    SyncLock Me
                        transferBusy = False
                    End SyncLock
                    If Not completed Then RaiseEvent udp_file_transfer_aborted()
                    done(completed)
                End Sub)
            worker.IsBackground = True
            worker.Start()
            Return True
        End Function

        Private Function WriteToCard(ByVal id As Byte, ByVal localPath As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim data() As Byte
            Dim name As String
            Try
                data = File.ReadAllBytes(localPath)
                name = Path.GetFileName(localPath)
            Catch ex As Exception
                Later(Sub() RaiseEvent udp_file_transfer_denied(UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_READ_ERROR))
                Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            End Try
            If Not HasCard(id) OrElse name.Length = 0 OrElse name.Length > 255 Then
                Later(Sub() RaiseEvent udp_file_transfer_denied(UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_UNESPECIFIED))
                Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            End If
            Dim target As Dictionary(Of String, Byte()) = Card(id)
            Dim started As Boolean = StartTransfer(True, name, data.Length,
                Sub(completed)
                    If Not completed Then Return
                    Dim stored As Boolean = False
                    SyncLock target
                        Dim used As Long = CardUsed(target) - If(target.ContainsKey(name), target(name).Length, 0)
                        If used + data.Length <= SD_CAPACITY Then
                            target(name) = data
                            stored = True
                        End If
                    End SyncLock
                    If stored Then RaiseEvent udp_file_transfer_ok() Else RaiseEvent udp_file_transfer_error()
                End Sub)
            If Not started Then
                Later(Sub() RaiseEvent udp_file_transfer_denied(UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_BUSY))
                Return Result(NEO_RESULT.NEO_ERROR)
            End If
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Private Function ReadFromCard(ByVal id As Byte, ByVal remoteFileName As String, ByVal localFolder As String, ByVal localFileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If String.IsNullOrEmpty(remoteFileName) OrElse remoteFileName.Length > 255 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim data() As Byte = Nothing
            If HasCard(id) Then
                Dim source As Dictionary(Of String, Byte()) = Card(id)
                SyncLock source
                    If source.ContainsKey(remoteFileName) Then data = source(remoteFileName)
                End SyncLock
            End If
            If data Is Nothing Then
                Later(Sub() RaiseEvent udp_file_transfer_denied(UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_NOEXIST))
                Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            End If
            Dim folder As String = If(String.IsNullOrEmpty(localFolder), NEOLDAWorkingPath, localFolder)
            Dim target As String = Path.Combine(folder, If(String.IsNullOrEmpty(localFileName), remoteFileName, localFileName))
            Dim started As Boolean = StartTransfer(False, remoteFileName, data.Length,
                Sub(completed)
                    If Not completed Then Return
                    Try
                        Directory.CreateDirectory(folder)
                        File.WriteAllBytes(target, data)
                    Catch ex As Exception
                        RaiseEvent udp_file_transfer_error()
                        Return
                    End Try
                    RaiseEvent udp_file_transfer_ok()
                End Sub)
            If Not started Then
                Later(Sub() RaiseEvent udp_file_transfer_denied(UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_BUSY))
                Return Result(NEO_RESULT.NEO_ERROR)
            End If
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Private Function DeleteFromCard(ByVal id As Byte, ByVal remoteFileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not HasCard(id) OrElse String.IsNullOrEmpty(remoteFileName) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            CountRequest()
            Dim target As Dictionary(Of String, Byte()) = Card(id)
            Dim clearedLog As Byte = 0
            SyncLock target
                If Not target.Remove(remoteFileName) Then Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
                ' A log the device keeps is started again empty: that clears it.
                If id = SD_ETX Then
                    For Each t As Byte In LOG_TYPES
                        If String.Compare(LogFileName(t), remoteFileName, True) = 0 Then clearedLog = t
                    Next
                    CreateMissingLogs(target)
                End If
            End SyncLock
            If clearedLog <> 0 Then AppendLog(LOG_ERR, LOG_CODES.LOG_CLEARED, LogName(clearedLog))
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Private Function FileExistsOnCard(ByVal id As Byte, ByVal remoteFileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If String.IsNullOrEmpty(remoteFileName) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            CountRequest()
            If Not HasCard(id) Then Return Result(NEO_RESULT.NEO_ERROR)
            Dim target As Dictionary(Of String, Byte()) = Card(id)
            SyncLock target
                Return Result(If(target.ContainsKey(remoteFileName), NEO_RESULT.RESUL_OK, NEO_RESULT.RESUL_FILE_NOT_EXISTS))
            End SyncLock
        End Function

        ''' <summary>Formats a card on another thread; evSdFormatResult tells the result.</summary>
        Private Function FormatCard(ByVal id As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            CountRequest()
            Dim cfg As NEO_CONFIG = NeoConfig
            Later(Sub()
                      Threading.Thread.Sleep(300)
                      If Not HasCard(id) Then
                          RaiseEvent evSdFormatResult(False, id)
                          Return
                      End If
                      Dim target As Dictionary(Of String, Byte()) = If(id = SD_ETX, cfg.sdCards.etx, cfg.sdCards.frontal)
                      SyncLock target
                          target.Clear()
                          If id = SD_ETX Then CreateMissingLogs(target)
                      End SyncLock
                      AppendLog(LOG_ERR, LOG_CODES.SD_FORMAT, If(id = SD_ETX, "ETX", "Frontal"))
                      RaiseEvent evSdFormatResult(True, id)
                  End Sub)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Sends a local file to the ETX card (under its file name).</summary>
        Public Function foUdpFileWriteToETXSD(ByVal localPath As String) As Collection
            Return WriteToCard(SD_ETX, localPath)
        End Function

        ''' <summary>Reads a file from the ETX card into localFolder (or the working path) as localFileName (or its own name).</summary>
        Public Function foUdpFileReadFromETXSD(ByVal remoteFileName As String, ByVal localFolder As String, ByVal localFileName As String) As Collection
            Return ReadFromCard(SD_ETX, remoteFileName, localFolder, localFileName)
        End Function

        Public Function foUdpFileDeleteFromETXSD(ByVal remoteFileName As String) As Collection
            Return DeleteFromCard(SD_ETX, remoteFileName)
        End Function

        Public Function foUdpFileWriteToPICSD(ByVal localPath As String) As Collection
            Return WriteToCard(SD_FRONTAL, localPath)
        End Function

        Public Function foUdpFileReadFromPICSD(ByVal remoteFileName As String, ByVal localFolder As String, ByVal localFileName As String) As Collection
            Return ReadFromCard(SD_FRONTAL, remoteFileName, localFolder, localFileName)
        End Function

        Public Function foUdpFileDeleteFromPICSD(ByVal remoteFileName As String) As Collection
            Return DeleteFromCard(SD_FRONTAL, remoteFileName)
        End Function

        ''' <summary>State RESUL_OK when the ETX card holds the file, RESUL_FILE_NOT_EXISTS when not.</summary>
        Public Function foCheckFileExistsOnEtx(ByVal remoteFileName As String) As Collection
            Return FileExistsOnCard(SD_ETX, remoteFileName)
        End Function

        Public Function foCheckFileExistsOnFrontal(ByVal remoteFileName As String) As Collection
            Return FileExistsOnCard(SD_FRONTAL, remoteFileName)
        End Function

        Public Function foSetFormatETXSDCard() As Collection
            Return FormatCard(SD_ETX)
        End Function

        Public Function foSetFormatFrontalSDCard() As Collection
            Return FormatCard(SD_FRONTAL)
        End Function

        ''' <summary>Stops the running transfer (udp_file_transfer_aborted follows).</summary>
        Public Function foUdpFileAbortTransfers() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            transferAbort = True
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "Firmware"

        Private Enum FW_KINDS As Byte
            ETX = 1
            FRONTAL = 2
            BUNDLE = 3
            MIPAUD = 4
        End Enum

        Private Class FW_IMAGE
            Friend kind As FW_KINDS
            Friend plus As Boolean
            Friend maxHwRev As Byte
            Friend fits() As Byte
            Friend model As String
            Friend version(3) As Byte
        End Class

        Private Const FW_FINISH_MS As Integer = 1000
        Private Shared ReadOnly FW_MAGIC() As Byte = Encoding.ASCII.GetBytes("NEOFWIMG")

        Private Shared Function Crc32(ByVal data() As Byte, ByVal count As Integer) As UInteger
            Dim crc As UInteger = &HFFFFFFFFUI
            For i As Integer = 0 To count - 1
                crc = crc Xor data(i)
                For b As Integer = 0 To 7
                    crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
                Next
            Next
            Return Not crc
        End Function

        ''' <summary>Reads an image's header; Nothing when the bytes are not an intact image.</summary>
        Private Shared Function ParseImage(ByVal data() As Byte) As FW_IMAGE
            If data Is Nothing OrElse data.Length < FW_MAGIC.Length + 16 Then Return Nothing
            For i As Integer = 0 To FW_MAGIC.Length - 1
                If data(i) <> FW_MAGIC(i) Then Return Nothing
            Next
            If Crc32(data, data.Length - 4) <> BitConverter.ToUInt32(data, data.Length - 4) Then Return Nothing
            Try
                Using r As New BinaryReader(New MemoryStream(data, 0, data.Length - 4))
                    r.ReadBytes(FW_MAGIC.Length)
                    Dim img As New FW_IMAGE
                    img.kind = CType(r.ReadByte(), FW_KINDS)
                    If img.kind < FW_KINDS.ETX OrElse img.kind > FW_KINDS.MIPAUD Then Return Nothing
                    img.plus = (r.ReadByte() And 1) <> 0
                    img.maxHwRev = r.ReadByte()
                    img.fits = r.ReadBytes(r.ReadByte())
                    img.model = Encoding.ASCII.GetString(r.ReadBytes(r.ReadByte()))
                    img.version = r.ReadBytes(4)
                    Dim payload As Integer = r.ReadInt32()
                    If img.version.Length <> 4 OrElse payload < 0 OrElse r.BaseStream.Position + payload <> r.BaseStream.Length Then Return Nothing
                    Return img
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Shared Function ReadImageFile(ByVal filename As String) As Byte()
            Try
                Return File.ReadAllBytes(filename)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function fCheckValidFirmwareFile(ByVal filename As String) As Boolean
            Return ParseImage(ReadImageFile(filename)) IsNot Nothing
        End Function

        Public Shared Function fCheckValidFirmwareFile(ByVal data() As Byte) As Boolean
            Return ParseImage(data) IsNot Nothing
        End Function

        ''' <summary>True for an intact frontal firmware image.</summary>
        Public Shared Function fCheckValidFrontalFW(ByVal filename As String) As Boolean
            Dim img As FW_IMAGE = ParseImage(ReadImageFile(filename))
            Return img IsNot Nothing AndAlso img.kind = FW_KINDS.FRONTAL
        End Function

        ''' <summary>The model an image is for; "unknown" when it names none or is not an image.</summary>
        Public Shared Function fGetNeoModelStringFromFirmwareFile(ByVal filename As String) As String
            Return fGetNeoModelStringFromFirmwareFile(ReadImageFile(filename))
        End Function

        Public Shared Function fGetNeoModelStringFromFirmwareFile(ByVal data() As Byte) As String
            Dim img As FW_IMAGE = ParseImage(data)
            If img Is Nothing OrElse img.model.Length = 0 Then Return "unknown"
            Return img.model
        End Function

        ''' <summary>True when the image may go into the linked device.</summary>
        Public Function fCheckFirmwareModelIsValid(ByVal filename As String) As Boolean
            Dim img As FW_IMAGE = ParseImage(ReadImageFile(filename))
            Return img IsNot Nothing AndAlso ImageFits(img)
        End Function

        Private Function ImageFits(ByVal img As FW_IMAGE) As Boolean
            With NeoConfig.deviceInfo
                Select Case img.kind
                    Case FW_KINDS.FRONTAL
                        Return .master AndAlso img.plus = .isNeoPlus
                    Case FW_KINDS.MIPAUD
                        Return .isNeoPlus
                    Case Else
                        Return img.plus = .isNeoPlus AndAlso img.fits.Contains(CByte(.modelCode And &HFF))
                End Select
            End With
        End Function

        Private Shared Function VersionText(ByVal v() As Byte) As String
            Return "v" & String.Join(".", v.Select(Function(b) If(b = &HFF, "XX", b.ToString("00"))))
        End Function

        ''' <summary>
        ''' Updates the device's firmware from an image: sent from this machine first (sendFile), or
        ''' already on its ETX card (the name only). The device checks the image's model (unless
        ''' forceModel), installs it and reports through firmware_update_result, then restarts
        ''' (device_reset_occurred) or, for a frontal or bundle image on a NEO series device, asks to be
        ''' unplugged (unplug_to_finish_fw_update).
        ''' </summary>
        Public Function foSetNEOFirmwareUpdate(ByVal filename As String, ByVal sendFile As Boolean, ByVal forceModel As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If String.IsNullOrEmpty(filename) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim data() As Byte = Nothing
            Dim name As String = Path.GetFileName(filename)
            If sendFile Then
                data = ReadImageFile(filename)
                If data Is Nothing Then Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            Else
                Dim etx As Dictionary(Of String, Byte()) = NeoConfig.sdCards.etx
                SyncLock etx
                    If etx.ContainsKey(name) Then data = etx(name)
                End SyncLock
                If data Is Nothing Then Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            End If
            Dim img As FW_IMAGE = ParseImage(data)
            If img Is Nothing Then Return Result(NEO_RESULT.RESUL_INVALID_FILE)
            If img.kind = FW_KINDS.BUNDLE AndAlso NeoConfig.deviceInfo.mcuRevision > img.maxHwRev Then Return Result(NEO_RESULT.RESUL_HW_ERR_HIGH)
            If sendFile Then
                Dim etx As Dictionary(Of String, Byte()) = NeoConfig.sdCards.etx
                If Not StartTransfer(True, name, data.Length,
                    Sub(completed)
                        If Not completed Then Return
                        SyncLock etx
                            etx(name) = data
                        End SyncLock
                        InstallFirmware(img, name, forceModel)
                    End Sub) Then Return Result(NEO_RESULT.NEO_ERROR)
            Else
                CountRequest()
                Later(Sub() InstallFirmware(img, name, forceModel))
            End If
            Return Result(NEO_RESULT.RESUL_OK)
        End Function

        Private Sub InstallFirmware(ByVal img As FW_IMAGE, ByVal name As String, ByVal forceModel As Boolean)
            If Not _connected Then Return
            If Not forceModel AndAlso Not ImageFits(img) Then
                AppendLog(LOG_ERR, LOG_CODES.FW_REFUSED, name & ": not for this model")
                RaiseEvent firmware_update_result(False)
                Return
            End If
            Dim v() As Byte = img.version
            With NeoConfig.deviceInfo
                Select Case img.kind
                    Case FW_KINDS.MIPAUD
                        .mipaudInfo.fwVer = VersionText(v)
                        .mipaudInfo.fwVerNum = v(0) * 1000000 + v(1) * 10000 + v(2) * 100 + v(3)
                    Case FW_KINDS.FRONTAL
                        .frontFwVer = v(3)
                    Case Else
                        .etxFwVer = v(0) * 100 + v(1)
                        If img.kind = FW_KINDS.BUNDLE AndAlso v(3) <> &HFF Then .frontFwVer = v(3)
                End Select
                .ap_ver = "v" & (.etxFwVer \ 100).ToString("00") & "." & (.etxFwVer Mod 100).ToString("00") & "." & .frontFwVer.ToString("00") & "." & .etxBuildNum.ToString("00")
            End With
            AppendLog(LOG_ERR, LOG_CODES.FW_UPDATE, name & " (" & VersionText(v) & ")")
            Changed(NEO_DATA_VERSIONS.deviceInfo)
            RaiseEvent firmware_update_result(True)
            ' The device takes a while to finish the update before it restarts or asks to be unplugged.
            Threading.Thread.Sleep(FW_FINISH_MS)
            If Not _connected Then Return
            If Not NeoConfig.deviceInfo.isNeoPlus AndAlso (img.kind = FW_KINDS.FRONTAL OrElse img.kind = FW_KINDS.BUNDLE) Then
                RaiseEvent unplug_to_finish_fw_update()
            Else
                NeoConfig.bootTime = Date.Now
                AppendLog(LOG_ERR, LOG_CODES.RESET, "firmware update")
                RaiseEvent device_reset_occurred()
            End If
        End Sub

#End Region

    End Class
End Namespace
