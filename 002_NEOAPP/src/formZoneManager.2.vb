Imports System.ComponentModel
Imports MELDAREL

Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

#Region "Delarations"

#Region "Events delarations"
    Protected Friend Event evSendInfo As evSendInfoEventHandler
#End Region

    Private WithEvents neo As Device.NEO240EN

    Private parentLoc As Point = New Point(0, 0)

    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False

    Private need2UpdatePanel As Boolean = True

    Private updatingTabs As Boolean = False
    Private zonesToAdd As Integer = 0
    Private zonesToAddTimeout As Integer = 0


    ''' <summary>
    ''' Position is significant: index 0 is ALL_ZONES through index 3 is SEL_GOUPS. Reordering
    ''' changes which text each index maps to.
    ''' </summary>
    Private groupsTypeText As String() = {"ALL_ZONES", "ALL_GROUPS", "SEL_ZONES", "SEL_GOUPS"}

    Private embedded_mode As Boolean = False

    ''' <summary>
    ''' loc is only stored here. When embedded is True, the back button is hidden.
    ''' </summary>
    Public Sub New(ByRef neoRef As Device.NEO240EN,
                   ByVal loc As Point,
                   Optional embedded As Boolean = False,
                   Optional accessLevel As Byte = 3)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Icon = Drawing.Icon.FromHandle((My.Resources.LOGO_MELDAREL64X.GetHicon)).Clone()
        BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef

        ' Order matters: index 0 holds checkBroadcastSrc1 through index 7 holding
        ' checkBroadcastSrc8, so code that indexes this list by source number must subtract one.
        checkBroadcastSrcList = New ArrayList({checkBroadcastSrc1, checkBroadcastSrc2, checkBroadcastSrc3, checkBroadcastSrc4,
                                               checkBroadcastSrc5, checkBroadcastSrc6, checkBroadcastSrc7, checkBroadcastSrc8})


        ' This requires the combo to already contain at least one item, otherwise setting the
        ' index throws.
        comboBroadcastEnable.SelectedIndex = 0

        ' -- Select default tab
        rbNormalSources.Checked = True
        ' This raises the sources grid to the top of its container's z-order to match the radio
        ' button that was just checked.
        dgSources.BringToFront()
        ' This selects by position among all tab pages, before the Groups page may be removed
        ' below. The control must already hold at least three pages or the assignment throws.
        TabControlMain.SelectedIndex = 2
        ' These flags are reset explicitly so the form always starts with no tab update in
        ' progress and no zones queued.
        updatingTabs = False
        zonesToAdd = 0

        embedded_mode = embedded
        btnBack.Visible = Not embedded

        setEditGroupsMode(False)

        ' The default access level of 3 never reaches this threshold. Only level 6 or higher
        ' enlarges the tools group box to a height of 122 and shows the save button.
        If accessLevel >= 6 Then
            groupBoxZmTools.Size = New Size(groupBoxZmTools.Width, 122)
            btnSaveZoneManager.Visible = True
        End If

        ' Double buffering on every grid reduces flicker when rows are repainted.
        MainForm.ControlEnableDoubleBuffered(dgSources)
        MainForm.ControlEnableDoubleBuffered(dgOutputs)
        MainForm.ControlEnableDoubleBuffered(dgZones)
        MainForm.ControlEnableDoubleBuffered(dgCobranetSources)
        MainForm.ControlEnableDoubleBuffered(dgZonesBuilder)
        MainForm.ControlEnableDoubleBuffered(dgOutputsBuilder)
        MainForm.ControlEnableDoubleBuffered(dgGroups)

        ' Set only after every control change above, so anything that checks Iniciado still sees
        ' False while the combo, radio button and tab selections are being made.
        Iniciado = True

        AddMessage("", Nothing)

        'Hid group Settings in-case of low edition NEO240/120
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            TabControlMain.TabPages.Remove(TabPageGroups)
        End If
    End Sub


#End Region

End Class
