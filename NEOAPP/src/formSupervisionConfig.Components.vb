Imports MELDAREL.TALDALOR
Imports MELDAREL.DeviceManager
Imports MELDAREL.Device
Imports MELDAREL.UserManagement
Imports MELDAREL.FileManagement
Imports System.ComponentModel
Imports MELDAREL.AdditionalTools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formSupervisionConfig
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#Region "COMPONENTS"

#End Region

#Region "VARIABLES"

    'Estructuras

    'Specific class variables

    'Canales visualizados

    'This is to make things easier when adding/removing channels

    'Pending updates

    'To know if it is in a new tab or embedded

#End Region

End Class
