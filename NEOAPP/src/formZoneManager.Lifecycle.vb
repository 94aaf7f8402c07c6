' Lifecycle of the zone manager window over one device object. The constructor sets up the
' controls, picks a default tab, and shows the save button for access level 6 or higher. It hides
' the groups tab when the device firmware value is below 140. The device's data_On_Date event only
' raises the need2UpdatePanel flag. Timer1_Tick does the real work on the form's thread: it
' redraws the panel and sends batched zone additions, but only once the constructor has finished
' and the device is connected.
Imports System.ComponentModel
Imports MELDAREL

Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

#Region "Delarations"

#Region "Events delarations"
    Protected Friend Event evSendInfo As evSendInfoEventHandler
#End Region

    ''' <summary>
    ''' WithEvents is what lets NeoOnDate use Handles neo.data_On_Date, so assigning Nothing here
    ''' also detaches that handler.
    ''' </summary>
    Private WithEvents neo As Device.NEO240EN

    Private parentLoc As Point = New Point(0, 0)

    ''' <summary>
    ''' Set True only at the end of the constructor, so timer ticks do nothing before the form is
    ''' fully built.
    ''' </summary>
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False

    ''' <summary>
    ''' Starts True, so the first tick with a connected device draws the panel.
    ''' </summary>
    Private need2UpdatePanel As Boolean = True

    Private updatingTabs As Boolean = False
    Private zonesToAdd As Integer = 0
    ''' <summary>
    ''' Counted down once per tick; the batch is sent only on the tick that finds it at zero.
    ''' </summary>
    Private zonesToAddTimeout As Integer = 0


    Private groupsTypeText As String() = {"ALL_ZONES", "ALL_GROUPS", "SEL_ZONES", "SEL_GOUPS"}

    ''' <summary>
    ''' When True, the Back button is hidden and Escape does not close the form.
    ''' </summary>
    Private embedded_mode As Boolean = False

    Private Declare Function DestroyZmIconHandle Lib "user32" Alias "DestroyIcon" (ByVal hIcon As IntPtr) As Boolean

    Public Sub New(ByRef neoRef As Device.NEO240EN,
                   ByVal loc As Point,
                   Optional embedded As Boolean = False,
                   Optional accessLevel As Byte = 3)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        ' Clone gives the form its own icon, so the handle from GetHicon can be destroyed on the
        ' next line; Icon.FromHandle alone does not free it.
        Icon = Drawing.Icon.FromHandle(hIcon).Clone()
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyZmIconHandle(hIcon)
        BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef

        checkBroadcastSrcList = New ArrayList({checkBroadcastSrc1, checkBroadcastSrc2, checkBroadcastSrc3, checkBroadcastSrc4,
                                               checkBroadcastSrc5, checkBroadcastSrc6, checkBroadcastSrc7, checkBroadcastSrc8})


        comboBroadcastEnable.SelectedIndex = 0

        ' -- Select default tab
        rbNormalSources.Checked = True
        dgSources.BringToFront()
        TabControlMain.SelectedIndex = 2
        updatingTabs = False
        zonesToAdd = 0

        embedded_mode = embedded
        btnBack.Visible = Not embedded

        setEditGroupsMode(False)

        If accessLevel >= 6 Then
            ' Makes the tools box 122 pixels tall so the save button shown next fits inside it.
            groupBoxZmTools.Size = New Size(groupBoxZmTools.Width, 122)
            btnSaveZoneManager.Visible = True
        End If

        MainForm.ControlEnableDoubleBuffered(dgSources)
        MainForm.ControlEnableDoubleBuffered(dgOutputs)
        MainForm.ControlEnableDoubleBuffered(dgZones)
        MainForm.ControlEnableDoubleBuffered(dgCobranetSources)
        MainForm.ControlEnableDoubleBuffered(dgZonesBuilder)
        MainForm.ControlEnableDoubleBuffered(dgOutputsBuilder)
        MainForm.ControlEnableDoubleBuffered(dgGroups)

        Iniciado = True

        AddMessage("", Nothing)

        'Hid group Settings in-case of low edition NEO240/120
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            TabControlMain.TabPages.Remove(TabPageGroups)
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer with the form and lets go of the device's events.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
                neo = Nothing
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Tells the main window (through evSendInfo) what happened. A Color of Nothing is shown in black.
    ''' </summary>
    Private Sub AddMessage(ByVal text As String, ByVal textColor As Color)
        If textColor.IsEmpty Then textColor = Color.Black
        RaiseEvent evSendInfo(text, textColor, False, Me)
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Offsets the form from the parent's point, for example (100, 50) becomes (120, 90).
        Location = Point.Add(parentLoc, New Size(20, 40))
        AdaptFormToCobranetOrAesMode()
        UpdatePAVolumeVisibility()
        need2UpdatePanel = True
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Closing while groups are being edited drops the edition, so the user confirms it first.
    ''' </summary>
    Private Sub formZoneManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user asks first; closes from code or from Windows shutdown
        ' drop the edition silently.
        If groupsIsEditing AndAlso e.CloseReason = CloseReason.UserClosing Then
            If MessageBox.Show(BrandTextHelper.BrandText("Groups are being edited and the changes are not confirmed. Close anyway and discard them?"), BrandTextHelper.BrandText("Groups edition"), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape AndAlso Not embedded_mode Then Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub NeoOnDate() Handles neo.data_On_Date
        need2UpdatePanel = True
    End Sub

    ''' <summary>
    ''' Every 250 ms: adds the zones queued by the + button once no click came for zonesToAddTimeout
    ''' ticks, and redraws the panel when the device's data changed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' While disconnected, the queued zones and any pending redraw are kept and handled after
        ' the connection returns.
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        If zonesToAdd > 0 Then
            If zonesToAddTimeout > 0 Then
                zonesToAddTimeout -= 1
            Else
                ' Example: with zonesToAdd 3 and zonesToAddTimeout 2, two ticks count down, then
                ' the third sends 3 in one call.
                If neo.foSetAddZones(CUShort(zonesToAdd))("state") <> Device.NEO240EN.NEO_RESULT.NEO_SUCCESS Then
                    AddMessage(BrandTextHelper.BrandText("Error: zones could not be added"), Color.Red)
                End If
                ' Reset even after a failed result, so a failed batch is reported but never
                ' retried.
                zonesToAdd = 0
                ' Raising the flag here lets the check below redraw the panel in this same tick.
                need2UpdatePanel = True
            End If
        End If

        If need2UpdatePanel Then
            ' Cleared before the call, so a data event flagged while UpdatePanel runs causes
            ' another redraw on a later tick instead of being lost.
            need2UpdatePanel = False
            UpdatePanel()
        End If
    End Sub


#End Region

End Class
