Imports MELDAREL.Device
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainFormOld
    Inherits System.Windows.Forms.Form

#Region "Definiciones"
    ''' <summary>
    ''' Int16 caps these periods at 32767. A longer period needs a wider type, not just a new
    ''' value.
    ''' </summary>
    Private Const PERIODO_TIMER_NORMAL As Int16 = 500
    Private Const PERIODO_TIMER_RECONNECT As Int16 = 3000
    ''' <summary>
    ''' These are fields, not constants, so each holds Nothing until code assigns it. Use before
    ''' assignment gives Nothing, not an empty path or tag.
    ''' </summary>
    Private DEFAULT_WORKING_DIR As String
    Private CONFIG_FILENAME As String
    Private TAG_IP As String
    Private TAG_AUTO_TIME_UPDATE As String
    Private TAG_HASH As String
    ''' <summary>
    ''' ArrayList stores Object, so every item read back from these lists must be cast to its
    ''' real type. A wrong cast fails only at run time.
    ''' </summary>
    Private entradas As ArrayList
    Private entradas_conf As ArrayList
    Private salidas As ArrayList
    Private lineas As ArrayList
    '13/02/2020
    '    Se crea un arreglo para almacenar las conexiones de la matriz
    '   El destino determina la posición del arreglo y la fuente el valor almacenado
    '   Destino = 0 .... N 
    '   Fuente = Entrada asociada
    ' 	La primer salida esta en la 9ª posición del arreglo (SALIDA 8 en el GUI)
    '   La primer entrada de expansión está en la 17ª posición (ENTRADA 16 en el GUI)
    '   Se declara acá pero se debe dimensionar dinámicamente en funcion de la cantidad de entradas y salidas.
    Private conexiones() As SByte

    ''' <summary>
    ''' Until first assigned this holds DateTime.MinValue, so any elapsed-time check against it
    ''' reads as a very long time ago.
    ''' </summary>
    Private lastControlChangued As DateTime
    ''' <summary>
    ''' This starts at DateTime.MinValue, so the first bind request always looks overdue against
    ''' it.
    ''' </summary>
    Private LastBindReq As DateTime         '02/09/2020. Momento del último requerimiento de Bind.
    ''' <summary>
    ''' These arrays are Nothing until dimensioned, so indexing them earlier throws.
    ''' </summary>
    Private entradas_positions() As Point
    Private entradas_conf_positions() As Point     '22/08/2019: Posiciones de las entradas 
    Private readingLogInProgress As Boolean               '25/06/2021
    '10/12/2020 Para mejorar la visibilidad de los ICONOS en LED OFF

    Private margenInput As Point                    '27/01/2021
    Private margenOutput As Point                    '27/01/2021
    ''' <summary>
    ''' Each field holds at most one instance of its form and is Nothing until one is created.
    ''' Code reaching a tool form through these fields must check for Nothing first.
    ''' </summary>
    Private vumetersPanel As formVumeters           '20/01/2021: Formulario de vumeters
    '22/11/2021
    Private formAmpSup As formMeasurements
    Private formEvents As formEvents
    Private formZM As formZoneManager
    Private formFlexMaster As formFlexnetMaster
    Private formTrace As formNeoTrace
    Private formSime As formSimeEmulation
    Private serialPortsForm As formSerialPorts
    Private formAcsiDevices As formAcsiDevices
    Private formAcsiDevices2 As formAcsiDevices2
    Private formGpio As formGPIO
    Private formEtxComm As formETXCommTool
    Private formSys As formSystem
    Private formPresets As formPresets
    Private formAudioMsg As formAudioMessages
    Private formSupervision As formSupervisionConfig
    Private formUdpTool As formUdpSckTool
    Private formUdpClientsInfo As formUdpClientsInfo
    Private formUdpPassAccess As formUdpPassAccess
    Private formDelays As formDelays
    '15/01/2022: Manejar los eventos de Cobranet establecidos por ooomf/queryneoevent (FrmFirmwareUpdates.vb)
    Private last_event As NEO_EVENTS
#End Region

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

End Class
