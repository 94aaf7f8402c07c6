Imports System.Math
Imports MELDAREL.Device

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field here is declared WithEvents, so any method in this partial class with a
    ''' Handles clause on the field is attached to the object the field holds. Assigning a new
    ''' object to the field moves those handlers from the old object to the new one. Friend makes
    ''' the field visible across the whole assembly, not only inside this form.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A grid cell returns its Value as Object. Text cells in a column like this need converting
    ''' before any arithmetic or comparison, and a cell that was never filled can hold Nothing.
    ''' </summary>
    Friend WithEvents colOutputZoneId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputGain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputZoneGain As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box cell can hold Nothing, or DBNull in a bound grid, instead of a Boolean. Test the
    ''' value before converting it, because CBool on DBNull throws.
    ''' </summary>
    Friend WithEvents colOutputZoneMute As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOutputTotalGain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputMute As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOutputLoudness As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOutputEq As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOutputIsBkp As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOutputBkpCh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOutputName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOutputDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneGain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneMute As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colZoneGainVaEn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colZoneGainVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneDisarm As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colZoneMicPtt As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colZoneEMG As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colZoneFLT As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colZoneAcsiSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneEventId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZoneDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroupsId As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box cell accepts only a value found in its column's Items or data source. Any other
    ''' value makes the grid raise DataError when the cell is formatted or painted.
    ''' </summary>
    Friend WithEvents colGroupsType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colGroupsSelection As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroupsLabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroupRecLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' CheckedChanged fires when a user clicks the box and also when code sets Checked. A handler
    ''' on this field can therefore run while the form is still filling in its controls.
    ''' </summary>
    Friend WithEvents checkAudioEncrypt As System.Windows.Forms.CheckBox
    Friend WithEvents checkSapAnnounce As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSourceBundle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents labelTxIpAddrTitle As System.Windows.Forms.Label
    ''' <summary>
    ''' A label's Text is shown exactly as assigned, with no format check, so any string put here
    ''' must already be in its final form.
    ''' </summary>
    Friend WithEvents labelTxIpAddr As System.Windows.Forms.Label
    Friend WithEvents colLocalId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBundle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colChannel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPreLink As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Click fires on a mouse click and also on PerformClick, so a Handles clause on this field
    ''' runs for both.
    ''' </summary>
    Friend WithEvents btnSaveZoneManager As System.Windows.Forms.Button

#Region " DEVICE "

#End Region

#Region " CONTROLS"

    ''' <summary>
    ''' An ArrayList stores its items as Object, so each item must be cast back before use. The
    ''' field is Nothing until a list is created.
    ''' </summary>
    Private checkBroadcastSrcList As ArrayList
    ''' <summary>
    ''' This array is Nothing until it is sized, and indexing it before then throws. VB arrays are
    ''' zero-based, and ReDim without Preserve resets every element to False.
    ''' </summary>
    Private currentOutputsAssignation() As Boolean

    ''' <summary>
    ''' A Boolean field starts as False and can never be Nothing, so it needs no null check before
    ''' it is read.
    ''' </summary>
    Private groupsIsEditing As Boolean
    Private groupZonesIsEditing As Boolean
    ''' <summary>
    ''' Nothing until assigned, like the other arrays here. Check for Nothing before reading Length
    ''' or indexing.
    ''' </summary>
    Private groupsZonesSel() As UInt16
    ''' <summary>
    ''' Until something assigns this field, it holds the default value of its type, so code that
    ''' reads it must know a group has already been stored.
    ''' </summary>
    Private groupSelected As NEO240EN.stGROUP_CONFIG

#End Region

#Region " INTERNALS "

#End Region

End Class
