' Designer-side part of a Windows Forms form that holds its control fields and releases its
' component container on disposal. Seven numbered bars each get an edit button and a gain label,
' while only bar 2 gets coefficient inputs (A1, A2, B0, B1, B2) with load and discard buttons. The
' private fields hold the state shared by the form's other code.
Imports MELDAREL.Device
Imports MELDAREL.BaseTypes
Imports Utiles

Imports System.Runtime.InteropServices

#Region "        Formulario Configuración de salida"

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formOutputConfig
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base Dispose still runs if releasing the components throws.
        Try
            ' Components are released only on an explicit dispose, not from a finalizer, and only
            ' when the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Only bar 2 has this panel, its coefficient inputs and its load and discard buttons; bars 1
    ''' to 7 all have edit buttons and gain labels.
    ''' </summary>
    Friend WithEvents panelControlesEQ_coef_2 As System.Windows.Forms.Panel
    Friend WithEvents eqBar2_btn_discard As System.Windows.Forms.Button
    Friend WithEvents eqBar2_btn_load As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents eqBar2_A2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar2_A1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar2_B2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar2_B1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar2_B0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar7_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar6_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar5_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar4_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar3_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar2_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar1_btn_edit As System.Windows.Forms.Button
    Friend WithEvents eqBar7_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar6_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar5_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar4_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar3_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar2_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar1_lblGain As System.Windows.Forms.Label

    Private parentLoc As Point
    Private Iniciado As Boolean
    Private RefrescandoPantalla As Boolean
    ''' <summary>
    ''' Byte limits the channel value to 0–255.
    ''' </summary>
    Private channel As Byte
    Private ControlesEQ As ArrayList
    ''' <summary>
    ''' Holds Date.MinValue until first assigned.
    ''' </summary>
    Private lastControlChangued As Date
    Private updateScreen As Boolean
    ''' <summary>
    ''' A constant False, so any branch testing it is fixed when compiled.
    ''' </summary>
    Private Const myWaitDataOnDate As Boolean = False

    ''' <summary>
    ''' These ArrayLists are untyped, so items must be cast back when read.
    ''' </summary>
    Private coefEQ As ArrayList
    Private btnEdit As ArrayList
    Private btnLoad As ArrayList
    Private btnDiscard As ArrayList

    Private coefEqIsActive As Boolean
    Private coefEditInProgress As Boolean

    Private listPendingActions As List(Of CONTROLS_CHANGED)

End Class

#End Region
