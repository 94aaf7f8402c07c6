' Sets up and tears down the event-editor window for one device reference. The constructor
' switches the thread's cultures, fills the fixed list boxes, chooses a working folder and adjusts
' the layout for embedded use. The Load handler places the window relative to the caller's point
' and fills the source and action lists from the device configuration. The closing handler asks
' before discarding an edit in progress. It restores the cultures saved in the fields only when
' the close actually goes ahead.
Imports System.IO
Imports System.Threading
Imports System.Globalization
Imports System.Runtime.InteropServices
Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

    Dim Iniciado As Boolean = False
    Dim tChanged As Boolean = False
    Dim cChanged As Boolean = False
    Dim aChanged As Boolean = False
    Dim eChanged As Boolean = False
    Dim needToUpdatePanel As Boolean = True

    Dim parentLoc As New Drawing.Point(0, 0)
    Dim events_working_path As String = String.Empty
    Dim embedded_mode As Boolean = False
    Dim editionDone As Boolean = False
    ''' <summary>
    ''' Field initializers run before the constructor body, so these keep the thread's cultures from
    ''' before the switch to MainForm.LANGUAGE.
    ''' </summary>
    Dim currentCultureInfo As CultureInfo = Thread.CurrentThread.CurrentUICulture
    Dim currentFormatCultureInfo As CultureInfo = Thread.CurrentThread.CurrentCulture

    <DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Drawing.Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        ' Both cultures on this thread follow MainForm.LANGUAGE while the window is open; the
        ' closing handler puts them back.
        Dim culture As New System.Globalization.CultureInfo(MainForm.LANGUAGE)
        Thread.CurrentThread.CurrentUICulture = culture
        Thread.CurrentThread.CurrentCulture = culture
        ' GetHicon makes an unmanaged handle that Icon.FromHandle does not own. Cloning gives the
        ' form an icon independent of that handle, so DestroyIcon can release it.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        Me.Icon = CType(System.Drawing.Icon.FromHandle(hIcon).Clone(), System.Drawing.Icon)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        '
        lbAcsiButton.Items.Clear()
        lbAcsiButton.Items.Add(TAG_ANY)
        ' Index 0 holds TAG_ANY, so "Button n" sits at list index n.
        For i = 1 To 64
            lbAcsiButton.Items.Add("Button " & i.ToString)
        Next
        '
        events_working_path = Path.Combine(neo.NEOLDAWorkingPath, EVENT_MANAGER_SUBDIRECTORY)
        If Not Directory.Exists(events_working_path) Then
            Try
                Directory.CreateDirectory(events_working_path)
            Catch ex As Exception
                ' If the subfolder cannot be created, event files use the device's working path
                ' itself.
                events_working_path = neo.NEOLDAWorkingPath
            End Try
        End If
        '
        lbAcsiType.Items.Clear()
        lbAcsiType.Items.Add(BrandText(TAG_ANY))
        lbAcsiType.Items.Add(BrandText(TAG_MPS8Z))
        lbAcsiType.Items.Add(BrandText(TAG_MPS8Zplus))
        lbAcsiType.Items.Add(BrandText(TAG_VAP1))
        '
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        StatusStrip1.Visible = Not embedded
        labelFullEdition.Visible = neo.disableVAEventsRestrictions
        '
        If embedded Then
            ' Each minimum is lowered before its splitter moves. Otherwise the 18-pixel shift
            ' could break the Panel2 minimum and be rejected.
            SplitContainerTriggers.Panel2MinSize -= 18
            SplitContainerTriggers.SplitterDistance += 18
            SplitContainerConditions.Panel2MinSize -= 18
            SplitContainerConditions.SplitterDistance += 18
            SplitContainerActions.Panel2MinSize -= 18
            SplitContainerActions.SplitterDistance += 18
            SplitContainerEvents.Panel2MinSize -= 18
            SplitContainerEvents.SplitterDistance += 18
        End If
        '
        MainForm.ControlEnableDoubleBuffered(datagridTriggers)
        MainForm.ControlEnableDoubleBuffered(datagridConditions)
        MainForm.ControlEnableDoubleBuffered(datagridActions)
        MainForm.ControlEnableDoubleBuffered(datagridEvents)
        Iniciado = True

        TabControl1.SelectedTab = TabPageEvents
        GoToPageEvents()
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load

        ' The window opens 20 pixels right of and 40 below the point passed to the constructor.
        Location = Drawing.Point.Add(parentLoc, New Drawing.Size(20, 40))

        Dim tag_platform_str As String = String.Empty
        ' The count starts at 8. It changes only when the list has more than 8 sources and the
        ' first id above 100 sits past index 8. For example, if ids above 100 first appear at
        ' index 12, the count becomes 12. If none exceed 100, it stays 8.
        Dim op1SourceCount As UInt16 = 8
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            tag_platform_str = " (AES)"
        Else
            tag_platform_str = " (CN)"
        End If
        If Not neo.NeoConfig.zm.sources_cn Is Nothing Then
            If neo.NeoConfig.zm.sources_cn.Count > 8 Then
                For i = 0 To neo.NeoConfig.zm.sources_cn.Count - 1
                    If (neo.NeoConfig.zm.sources_cn(i).id > 100) Then
                        ' The first source with an id above 100
                        If (i > 8) Then
                            op1SourceCount = i
                            Exit For
                        Else
                            op1SourceCount = 8
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        '---
        For i = 1 To op1SourceCount
            ' Labels continue from 9, so 12 entries read "Source 9" to "Source 20", each with the
            ' platform tag.
            lbOp1Source.Items.Add(("Source " & (8 + i).ToString & tag_platform_str))
        Next
        ' This action is offered only from firmware value 140 upward.
        If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
            lbAAvailable.Items.Add(("Set External Fault"))
        End If
        BringToFront()

    End Sub
    Private Sub formEvents_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not neo Is Nothing Then
            If (neo.EventManagerEditModeActive) Then
                ' Cancel keeps the window open with the edit mode still active. OK leaves edit
                ' mode with False before closing.
                If MessageBox.Show("Events configuration is under edition." & vbCrLf & vbCrLf &
                                       "Are you sure to close this window and discard all changes?",
                                       "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                Else
                    neo.foEventManagerExitEditorMode(False)
                End If
            End If
        End If

        ' If the close was cancelled here or elsewhere, the form stays open and keeps the
        ' MainForm.LANGUAGE cultures.
        If Not e.Cancel Then
            Thread.CurrentThread.CurrentUICulture = currentCultureInfo
            Thread.CurrentThread.CurrentCulture = currentFormatCultureInfo
        End If

    End Sub

End Class
