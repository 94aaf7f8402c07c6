' Declares part of a Windows Forms system dialog. It holds the designer-style Dispose and the
' WithEvents controls for VLAN, CM2 threshold, firmware and time settings. It also keeps a
' NEO240EN device reference whose events the form can handle, plus flags and timestamps for timed
' serial and place editing.
Option Strict On
Option Explicit On
Option Infer On


Imports System.Net.Sockets
Imports MELDAREL.Device
Imports System.Threading
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class formSystem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form dispose even if disposing the container throws. The
        ' container is released only on an explicit dispose, not during finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbVLANSystem As RadioButton
    Friend WithEvents labelWarningVLAN As Label
    Friend WithEvents checkEnableCM2SwitchRestart As CheckBox
    Friend WithEvents panelMipaud As Panel
    Friend WithEvents labelMipaudVer As Label
    Friend WithEvents numCM2RuntimeThreshold As NumericUpDown
    Friend WithEvents checkCM2Advanced As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents numCM2FatalThreshold As NumericUpDown
    Friend WithEvents panelCM2Advanced As Panel
    Friend WithEvents checkEnablePortXDuringHibernation As CheckBox
    Friend WithEvents labelFWError As Label
    Friend WithEvents labelMipaudFWError As Label
    Friend WithEvents btnCustomTime As Button

    ''' <summary>
    ''' Value is in milliseconds, so 10000 gives the ten seconds stated.
    ''' </summary>
    Private Const SERIAL_OR_PLACE_EDITION_TIMEOUT_ms As Integer = 10000 'After 10 seconds of enabling edition, it is disabled

    ''' <summary>
    ''' Being WithEvents lets the form attach Handles clauses to events raised by the device object.
    ''' </summary>
    Dim WithEvents neo As NEO240EN

    '--------- form coords memory
    Dim parentLoc As Point


    Dim Iniciado, Automatico As Boolean
    Dim need2Update As Boolean

    Dim dgDataVersions_Init_Done As Boolean

    Dim tooltip As ToolTip

    Dim embedded_mode As Boolean
    Dim userAccessLevel As Byte
    Dim advertRtcAdjust As Boolean

    Dim fUdpPassAccess As formUdpPassAccess

    Dim PasswordInProcess As Boolean

    Dim serialEditionActive As Boolean
    Dim placeEditionActive As Boolean
    ''' <summary>
    ''' Each edition flag has its own timestamp, so serial and place editing can expire
    ''' independently.
    ''' </summary>
    Dim serialEditionTimestamp As DateTime
    Dim placeEditionTimestamp As DateTime

    'VLAN control
    Dim vlanEditActive As Boolean
    Dim vlanLocalEditAvailable As Boolean
    Dim ipEditActive As Boolean
    ''' <summary>
    ''' VLAN and IP editing each keep an active flag and a separate flag for pending changes.
    ''' </summary>
    Dim vlanEditGotChanges As Boolean
    Dim ipEditGotChanges As Boolean


End Class
