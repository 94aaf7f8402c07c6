' Shows the current PTP settings in a dialog and sends edited ones back to the device. The
' constructor reads the late-bound main-form object's myPtpStats into ptpConfiguration and copies
' those values into the controls. Apply then builds a fresh structure from the controls and puts
' its multi-byte fields in network byte order. It serializes the structure through the main form's
' protocolHandler and sends it as a SLINK_CMD_SET_PTP_CONFIG command. Cancel or Escape closes the
' form without sending anything.
Imports Slink.Protocol
Imports System.Net
Imports System.Runtime.InteropServices

Public Class ptpConfigure

    Private Const PTP_CONFIG_MAGIC_NUMBER As Integer = &HE920
    Private Const PTP_CONFIG_VERSION As Integer = 1
    Private Const PTP_CONFIG_DATA_SIZE As Integer = 8

    ''' <summary>
    ''' Sequential layout keeps the fields in declaration order, so rawSerialize writes them as a
    ''' fixed byte sequence in that order.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    <Serializable()> _
    Public Structure ptpConfigurationStructure
        Public magicNumber As UInt16
        Public configVersion As UInt16
        Public configSize As Byte
        Public slaveOnly As Byte
        Public domainNumber As Byte
        Public priority1 As Byte
        Public priority2 As Byte
        Public logAnnounceInterval As SByte
        Public logSyncInterval As SByte
        Public logMinDelayReqInterval As SByte
        Public announceRxTimeout As Byte
        Public dummy1 As Byte
        Public dummy2 As Byte
        Public dummy3 As Byte

        ''' <summary>
        ''' Only swaps bytes on little-endian hosts, so calling it twice restores the original
        ''' values.
        ''' </summary>
        Public Sub ConvertEndianness()
            'flip all of the needed values
            If System.BitConverter.IsLittleEndian Then

                'convert the magic number
                Dim temp As Int16
                ' The magic number is larger than Int16 allows, so a hex round trip reinterprets
                ' its bits. For example, &HE920 becomes Int16 -5856, which swaps to &H20E9, and
                ' that is stored back as UInt16 &H20E9.
                temp = Convert.ToInt16(magicNumber.ToString("X4"), 16)
                temp = System.Net.IPAddress.HostToNetworkOrder(temp)
                magicNumber = Convert.ToUInt16(temp.ToString("X4"), 16)

                'convert the version number
                configVersion = System.Net.IPAddress.HostToNetworkOrder(CShort(configVersion))

                'Leave all single byte variables alone
            End If
        End Sub
    End Structure

    ''' <summary>
    ''' Holds the values loaded at construction. Apply builds its own structure from the controls
    ''' instead of reading this field.
    ''' </summary>
    Public ptpConfiguration As ptpConfigurationStructure


    'Define that will get from Main form 
    Public aesViewHandle As Object

    ''' <summary>
    ''' myAesViewHandle is late-bound and must expose myPtpStats and slinkConnection, or member
    ''' access fails at run time.
    ''' </summary>
    Public Sub New(ByVal myAesViewHandle As Object)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.KeyPreview = True

        'assign the handle to the caller
        aesViewHandle = myAesViewHandle

        'now populate data structure and initialize dialog
        ptpConfiguration.magicNumber = PTP_CONFIG_MAGIC_NUMBER
        ptpConfiguration.configVersion = PTP_CONFIG_VERSION
        ptpConfiguration.configSize = PTP_CONFIG_DATA_SIZE
        ptpConfiguration.slaveOnly = aesViewHandle.myPtpStats.slaveOnly
        ptpConfiguration.domainNumber = aesViewHandle.myPtpStats.domainNumber
        ptpConfiguration.priority1 = aesViewHandle.myPtpStats.priority1
        ptpConfiguration.priority2 = aesViewHandle.myPtpStats.priority2
        ptpConfiguration.logAnnounceInterval = aesViewHandle.myPtpStats.logAnnounceInterval
        ptpConfiguration.logSyncInterval = aesViewHandle.myPtpStats.logSyncInterval
        ptpConfiguration.logMinDelayReqInterval = aesViewHandle.myPtpStats.logMinDelayReqInterval
        ptpConfiguration.announceRxTimeout = aesViewHandle.myPtpStats.announceRxTimeout

        'Now fill in the controls
        If ptpConfiguration.slaveOnly Then
            Me.cbSlaveOnly.Checked = True
            Me.cbSlaveOnly.Text = "Enabled"
        End If

        ' Assigning a value outside a NumericUpDown's Minimum and Maximum throws
        ' ArgumentOutOfRangeException.
        Me.numDomain.Value = ptpConfiguration.domainNumber
        Me.numPriority1.Value = ptpConfiguration.priority1
        Me.numPriority2.Value = ptpConfiguration.priority2
        Me.numLogAnnounceInterval.Value = ptpConfiguration.logAnnounceInterval
        Me.numLogSyncInterval.Value = ptpConfiguration.logSyncInterval
        Me.numLogMinDelayReqInterval.Value = ptpConfiguration.logMinDelayReqInterval
        Me.numAnnounceRxTimeout.Value = ptpConfiguration.announceRxTimeout

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'just close the form
        Me.Close()
    End Sub

    Private Sub ptpConfigure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'handle escape key press as cancel
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sends the settings but leaves the form open, so the user can apply more than once.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor

        'Build the configuration structure and serialize it
        Dim tempPtpConfiguration As ptpConfigure.ptpConfigurationStructure
        With tempPtpConfiguration
            .magicNumber = PTP_CONFIG_MAGIC_NUMBER
            .configVersion = PTP_CONFIG_VERSION
            .configSize = PTP_CONFIG_DATA_SIZE
            ' Implicit conversions turn the Boolean and the Decimal control values into the byte
            ' fields. A Decimal outside a field's Byte or SByte range throws OverflowException.
            .slaveOnly = cbSlaveOnly.Checked
            .domainNumber = numDomain.Value
            .priority1 = numPriority1.Value
            .priority2 = numPriority2.Value
            .logAnnounceInterval = numLogAnnounceInterval.Value
            .logSyncInterval = numLogSyncInterval.Value
            .logMinDelayReqInterval = numLogMinDelayReqInterval.Value
            .announceRxTimeout = numAnnounceRxTimeout.Value
            ' Must run after every field is set and before serialization, so the device receives
            ' the two 16-bit fields in network byte order.
            .ConvertEndianness()
        End With

        Dim structureByteArray As Object
        structureByteArray = aesViewHandle.slinkConnection.protocolHandler.rawSerialize(tempPtpConfiguration)
        'build the command and send it
        Dim myMessageArray As Object
        myMessageArray = aesViewHandle.slinkConnection.protocolHandler.BuildCommand( _
            Commands.SLINK_CMD_SET_PTP_CONFIG, structureByteArray)
        aesViewHandle.slinkConnection.sendCommand(myMessageArray)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Keeps the checkbox caption in step with its state, including when the constructor checks it.
    ''' </summary>
    Private Sub cbSlaveOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSlaveOnly.CheckedChanged
        If (cbSlaveOnly.Checked) Then
            cbSlaveOnly.Text = "Enabled"
        Else
            cbSlaveOnly.Text = "Disabled"
        End If

    End Sub
End Class
