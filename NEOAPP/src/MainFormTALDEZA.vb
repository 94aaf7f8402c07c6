' Declares the main window's menu items, buttons, status labels and error list, along with timer
' periods, device connection state and references to child forms. The constructor builds the
' controls through InitializeComponent. Dispose releases the component container before the base
' form cleans up.
Imports NEOAPP.Utilities
Imports MELDAREL.Device


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainFormTALDEZA
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind event procedures to these controls.
    ''' </summary>
    Friend WithEvents btnAmpMeas As System.Windows.Forms.Button
    Friend WithEvents btnAdauTest As System.Windows.Forms.Button
    Friend WithEvents btnZoneManager As System.Windows.Forms.Button
    Friend WithEvents DevicePasswordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordL2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableL2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableL2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordL3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableL3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableL3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NEOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelStatusEMG As Label
    Friend WithEvents LabelStatusFLT As Label
    Friend WithEvents LabelStatusDIS As Label
    Friend WithEvents tabPageErrors As TabPage
    Friend WithEvents listBoxErrors As ListBox
    Friend WithEvents EnableEMGDebugConfigToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EnableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DisableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnSerialPorts As Button

    'Constants
    Private Const PERIODO_TIMER_NORMAL As Int16 = 500
    ''' <summary>
    ''' Int16 caps either timer period at 32767.
    ''' </summary>
    Private Const PERIODO_TIMER_RECONNECT As Int16 = 3000
    ''' <summary>
    ''' Unlike the two periods above, these are plain fields rather than Const, so they can be
    ''' reassigned at run time.
    ''' </summary>
    Private DEFAULT_WORKING_DIR As String = "work"
    Private CONFIG_FILENAME As String = "config.txt"

    ''' <summary>
    ''' WithEvents means assigning a new NEO240EN instance detaches Handles-bound procedures from
    ''' the old object and attaches them to the new one.
    ''' </summary>
    Private WithEvents neo As NEO240EN
    Private entradas, salidas, lineas As ArrayList
    ''' <summary>
    ''' Stays Nothing until an array is assigned, so indexing it earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Private conexiones() As SByte
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = True
    Private reconnect As Boolean = False
    ''' <summary>
    ''' As a Byte, the step counter can only hold 0 to 255.
    ''' </summary>
    Private reconnectStep As Byte = 0
    Private lastControlChangued As DateTime
    Private showDeviceInfoPending As Boolean = True
    Private EnableEMGCommands As Boolean = False

    Private colorOn As Color = Color.Chocolate
    Private colorOff As Color = Color.Black
    Private margenInput, margenOutput As Point

    ''' <summary>
    ''' Each child form starts as Nothing, so code using one must test for Nothing first.
    ''' </summary>
    Private vumetersPanel As formVumeters = Nothing
    Private formAmpSup As formMeasurements = Nothing
    Private formEvents As formEvents = Nothing
    Private formZM As formZoneManager = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base Dispose runs even if disposing the components throws.
        Try
            ' When disposing is False, the components container is left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
