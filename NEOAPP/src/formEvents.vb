Imports System.IO, System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents ToolStripMenuItemEnterEditMode As ToolStripMenuItem
    ''' <summary>
    ''' The grid column fields are all typed as DataGridViewTextBoxColumn or
    ''' DataGridViewCheckBoxColumn. Changing a column's kind also changes the value type its cells
    ''' hold, such as Boolean for check box cells.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As DataGridViewCheckBoxColumn
    ''' <summary>
    ''' A field named Enabled would hide the Enabled property the form inherits from Control, so
    ''' this column keeps the trailing underscore. Renaming it to Enabled would change what
    ''' "Enabled" means everywhere inside this class.
    ''' </summary>
    Friend WithEvents Enabled_ As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Cond_out As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Inside this class, the bare name Action resolves to this column field before any type of the
    ''' same name. Code here that needs the System.Action delegate type must therefore qualify it.
    ''' </summary>
    Friend WithEvents Action As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents colVaEvent As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents labelFullEdition As Label
    Friend WithEvents btnAggregateEvents As Button
    Friend WithEvents ToolStripMenuItemGenSingleCond As ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents colTriggerCode As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewCheckBoxColumn
    Friend WithEvents colTriggerName As DataGridViewTextBoxColumn
    Friend WithEvents colTriggerDesc As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItemGenORCond As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemGenANDCond As ToolStripMenuItem
    Friend WithEvents ToolStripMenuSeparator4 As ToolStripSeparator
    Friend WithEvents rbOp2Error As RadioButton

#Region "Variables"
    'Variable de 'Estado' que se usa para "refrescar" la interface cuando cambia algún contenido (uso juicioso)

    'Local device
    Dim WithEvents neo As MELDAREL.Device.NEO240EN
    'Main Parent

    '-----Current working files------
    'Name for the main file that maintains all events information, on entrance

    'Vble que indica si está integrada en un formulario externo o no (solo embedded para CARGA PANEL)

    'editionDone indica que se está haciendo tareas de edición, no solo visualización 

    ''' <summary>
    ''' A Private constant is visible to every partial part of formEvents but nowhere else. Other
    ''' classes that need the same folder name have to declare their own.
    ''' </summary>
    Private Const EVENT_MANAGER_SUBDIRECTORY As String = "events"

#End Region 'Variables

#Region "Support variables"
    'Determines if online edition is available 
    Const ENABLE_ONLINE_EDITION As Boolean = False


#End Region 'Support variables
#Region "Language"
#End Region

End Class
