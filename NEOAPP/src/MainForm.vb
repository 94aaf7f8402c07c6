' Holds the designer-managed half of the main window: its Dispose override, the WithEvents control
' fields whose events can be bound with Handles clauses, and the private state and constants that
' the rest of the class reads. Every field here starts as Nothing, False or zero until something
' assigns it. The firmware constants set an upper version bound for each device family, and the
' access-level enum ranks users by byte value.
Imports System.Security.Cryptography
Imports System.Threading
Imports MELDAREL.Device

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only if any were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always runs, so the form's own window resources are released either way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents panelLinkedIP As Panel
    Friend WithEvents panelConnection As Panel
    Friend WithEvents checkBroadcast As CheckBox
    Friend WithEvents textIP As TextBox
    Friend WithEvents labelBuildNum As Label
    Friend WithEvents btnDiscLogo As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnDSPMonitor As Button
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents btnLogs As Button
    Friend WithEvents panelNotCompatible As Panel
    Friend WithEvents btnDebugTools As Button
    ''' <summary>
    ''' A Windows Forms timer, so its Tick handler runs on the UI thread and can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents TimerEventos As System.Windows.Forms.Timer
    Friend WithEvents panelGlobalInfo As Panel
    Friend WithEvents lblGlobalInfo As Label
    Friend WithEvents lblLocalErrors As Label
    Friend WithEvents btnAesMonitor As Button
    Friend WithEvents btnAesModule As Button
    Friend WithEvents btnAcsinet As Button
    Friend WithEvents labelBetaVersion As Label

    ''' <summary>
    ''' Shared, so every MainForm instance sees the same culture name.
    ''' </summary>
    Friend Shared LANGUAGE As String = "en-US"

#Region "Private Fields"

    Private sideButtonsList As List(Of Button)
    Private localErrors() As Boolean
    Private localErrorsCount As UShort
    Private notifyLocalErrors As Boolean
    Private embeddedForm As Object
    Private lastPressedButton As Button
    Private formLogs As formLogsViewer2
    Private formFirmwareUpdate As formFirmwareUpdate2
    Private formDspLocal As formDsp
    'Theming

    'Secure access
    Private formUdpPassAccess As formUdpPassAccess

#End Region

#Region "Constants"

    'FW COMPATIBILITY
    Const MAX_ACCEPTED_FW_VERSION_v3x As Integer = 131
    Const MAX_ACCEPTED_FW_VERSION_v4x As Integer = 142
    Const MAX_ACCEPTED_FW_VERSION_NEOPlus As Integer = 306
    Const MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL As Integer = 6
    Const MAX_ACCEPTED_FW_VERSION_NEOPlus_BUILD As Integer = 1
    Const MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL_BUILD As Integer = 1
    ''' <summary>
    ''' Unlike the other limits, this one is a dotted string rather than an integer.
    ''' </summary>
    Const MAX_ACCEPTED_FW_VERSION_NEOPlus_MIPAUD As String = "v01.01.01.01"

    ''' <summary>
    ''' User access levels (formLogin gives one from the password). Below AccessLevel_Basic the
    ''' program does not start.
    ''' </summary>
    Public Enum AccessLevels As Byte
        ''' <summary>
        ''' Zero is the enum's default value, so a level that has never been assigned reads as None.
        ''' </summary>
        AccessLevel_None = 0
        AccessLevel_Basic = 3
        AccessLevel_Advanced = 4
        AccessLevel_Expert = 5
        AccessLevel_Factory = 6
    End Enum

#End Region


End Class
