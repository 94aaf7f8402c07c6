' Declares this form's controls and private state fields, and disposes of the form's component
' container. The Dispose override releases the container before handing off to the base Form's
' Dispose.
Imports MELDAREL.Device.NEO240
Imports MELDAREL.Configurations

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formSimeEmulation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base Form's Dispose still runs if disposing the
        ' container throws.
        Try
            ' Components are released only on an explicit dispose (disposing True), and the
            ' Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents labelRead7 As Label
    Friend WithEvents labelRead2 As Label
    Friend WithEvents labelRead9 As Label
    Friend WithEvents labelRead1 As Label
    Friend WithEvents labelRead10 As Label
    Friend WithEvents labelRead11 As Label
    Friend WithEvents labelRead12 As Label
    Friend WithEvents labelRead13 As Label
    Friend WithEvents labelRead14 As Label
    Friend WithEvents labelRead8 As Label
    Friend WithEvents labelRead15 As Label
    Friend WithEvents labelRead16 As Label
    Friend WithEvents labelBundle As Label
    Friend WithEvents btnUnrouteAll As Button

#Region "Declaraciones"
    Private qEvents As Queue(Of formSimeEmulation.EventOccurredInfo)

    Private neoDeviceIp As String
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread.
    ''' </summary>
    Private eventProcessingTimer As System.Windows.Forms.Timer
    Private lastVolumeSent As Date

    ''' <summary>
    ''' ArrayList holds items as Object, so values read back need a cast.
    ''' </summary>
    Private labelsDir As ArrayList
    Private labelsVal As ArrayList
    Private labelsRead As ArrayList

    Private embedded_mode As Boolean

#End Region

End Class
