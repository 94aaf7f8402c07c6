' Shows and edits the four output delays of a NEO240EN device. A timer copies the device's current
' delays into four NumericUpDown controls while no edit is in progress. Pressing Edit unlocks the
' controls. Each change is stored in a byte array and checked by the device class, which decides
' whether Confirm is enabled. Confirm sends that array to the device. Usage labels sum the delays
' in milliseconds and in blocks of 24, and flag totals above 144 ms or 6 blocks.
Imports System.Runtime.InteropServices

Public Class formDelays
    '//////////////////////////////////////////////////////////////////
    '////////////////////// CLASS PROPERTIES //////////////////////////
    '//////////////////////////////////////////////////////////////////
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private updateScreen As Boolean = True
    Private clearTextTime As DateTime = System.DateTime.Now
    Private measurementEnable As Boolean = True
    Private parentLoc As Point = New Point(0, 0)
    Private embedded_mode As Boolean = False
    Private edit_in_progress As Boolean = False


    Private numDelays As ArrayList = Nothing

    ''' <summary>
    ''' Pending delay in ms for each output, with index 0 to 3 matching numDelay1 to numDelay4. It
    ''' is filled by ValueChanged and sent unchanged on Confirm.
    ''' </summary>
    Private outpuDelayValueMs(3) As Byte
    Private delayBlocks_samples(5) As UInt16
    Private outputFlags(3) As Byte
    Private delayBlockFlags(4) As Byte

    '//////////////////////////////////////////////////////////////////
    '/////////////////////// CLASS VARIABLES //////////////////////////
    '//////////////////////////////////////////////////////////////////

    Private WithEvents neo As MELDAREL.Device.NEO240EN

    '//////////////////////////////////////////////////////////////////
    '/////////////////////// CLASS METHODS ////////////////////////////
    '//////////////////////////////////////////////////////////////////

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point, Optional embedded As Boolean = False)

        InitializeComponent()
        ' The window icon is built from a bitmap resource. Cloning keeps a managed copy, so the
        ' HICON created by GetHicon can be released with DestroyIcon afterwards.
        Using logoBmp As Bitmap = My.Resources.LOGO_MELDAREL64X
            Dim hIcon As IntPtr = logoBmp.GetHicon
            Using tmpIcon As Icon = Icon.FromHandle(hIcon)
                Me.Icon = CType(tmpIcon.Clone, Icon)
            End Using
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        End Using
        BrandTextHelper.BrandTextControl(Me)
        Me.parentLoc = loc
        Me.neo = neoRef
        Me.embedded_mode = embedded

        ' In embedded mode the Back button is hidden, and Escape does not close the form either.
        btnBack.Visible = Not embedded

        Iniciado = True

        ' The order of this list sets the output index that Timer1_Tick uses when it loads device
        ' values.
        numDelays = New ArrayList({numDelay1, numDelay2, numDelay3, numDelay4})

        btnConfirmChanges.Enabled = False
        btnDiscardChanges.Enabled = False
        btnEditMode.Enabled = True

        ' The controls start read-only and only btnEditMode_Click unlocks them.
        For Each i In numDelays
            i.enabled = False
        Next


    End Sub

    <DllImport("user32.dll")>
    Private Shared Function DestroyIcon(hIcon As IntPtr) As Boolean
    End Function

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        CenterToParent()
        BringToFront()
    End Sub

    Private Sub numDelays_ValueChanged(sender As Object, e As EventArgs) Handles numDelay1.ValueChanged, numDelay2.ValueChanged, numDelay3.ValueChanged, numDelay4.ValueChanged

        ' Selects which slot of outpuDelayValueMs the sender fills. A sender that matches none of
        ' the four controls falls back to slot 0.
        Dim index As UInt16 = 0
        If sender.Equals(numDelay1) Then
            index = 0
        ElseIf sender.Equals(numDelay2) Then
            index = 1
        ElseIf sender.Equals(numDelay3) Then
            index = 2
        ElseIf sender.Equals(numDelay4) Then
            index = 3
        End If

        For i = 0 To 3
            outpuDelayValueMs(index) = sender.value
        Next

        ' Confirm stays disabled outside edit mode, even when the timer's refresh changes the
        ' values.
        btnConfirmChanges.Enabled = (edit_in_progress And MELDAREL.Device.NEO240EN.checkOutputsDelaysParam(outpuDelayValueMs))

        For Each nud As NumericUpDown In numDelays
            ' Colours a single control red when its own value exceeds 144, the same limit
            ' UpdateUsageLabels applies to the total.
            If nud.Value > 144 Then
                nud.ForeColor = Color.Red
            Else
                nud.ForeColor = Color.Black
            End If
        Next


        UpdateUsageLabels()


    End Sub

    Private Sub btnConfirmChanges_Click(sender As Object, e As EventArgs) Handles btnConfirmChanges.Click


        neo.foSetOutputsDelays(outpuDelayValueMs)


        edit_in_progress = False
        btnConfirmChanges.Enabled = False
        btnDiscardChanges.Enabled = False
        btnEditMode.Enabled = True

        For Each i In numDelays
            i.enabled = False
        Next

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Refresh is paused during editing so typed values are not overwritten. Assigning Value
        ' raises ValueChanged when the value differs, which keeps outpuDelayValueMs and the labels
        ' in step with the device between edits.
        If (Not edit_in_progress) Then
            If (neo.NeoConfig.adau.outputDelay.valueMs IsNot Nothing) Then

                For i = 0 To 3
                    numDelays(i).value = neo.NeoConfig.adau.outputDelay.valueMs(i)

                Next

            End If
        End If

    End Sub

    Private Sub btnEditMode_Click(sender As Object, e As EventArgs) Handles btnEditMode.Click

        edit_in_progress = True
        ' The check runs on the values the timer last loaded from the device.
        btnConfirmChanges.Enabled = MELDAREL.Device.NEO240EN.checkOutputsDelaysParam(outpuDelayValueMs)
        btnDiscardChanges.Enabled = True
        btnEditMode.Enabled = False

        For Each i In numDelays
            i.enabled = True
        Next

    End Sub

    Private Sub btnDiscardChanges_Click(sender As Object, e As EventArgs) Handles btnDiscardChanges.Click

        ' Nothing is sent here. With edit_in_progress now false, the next tick reloads the
        ' device's values over the user's edits.
        edit_in_progress = False
        btnConfirmChanges.Enabled = False
        btnDiscardChanges.Enabled = False
        btnEditMode.Enabled = True

        For Each i In numDelays
            i.enabled = False
        Next

    End Sub

    Private Sub UpdateUsageLabels()
        Dim total_delay_ms As UInt16 = 0
        Dim total_samples As UInt16 = 0

        Dim delay_blocks(3) As Byte

        For Each nud As NumericUpDown In numDelays
            total_delay_ms += nud.Value
            ' Each delay takes whole blocks of 24, rounded up. A value of 30 gives 30\24 = 1, plus
            ' 1 for the remainder 6, so 2 blocks; 48 gives exactly 2; 0 gives 0.
            total_samples += (nud.Value \ 24)
            If (nud.Value Mod 24) > 0 Then
                total_samples += 1
            End If

        Next

        LabelBlocks.Text = total_samples.ToString
        LabelMillisecs.Text = total_delay_ms.ToString

        ' The two limits are checked separately. Four delays of 30 total 120 ms but 8 blocks, so
        ' only the block error appears.
        If total_delay_ms > 144 Then
            labelErrMs.Text = "--> Error: max " + (144).ToString
            labelErrMs.Visible = True
        Else
            labelErrMs.Visible = False
        End If

        If total_samples > 6 Then

            labelErrBlocks.Text = "--> Error: max " + (6).ToString
            labelErrBlocks.Visible = True
        Else
            labelErrBlocks.Visible = False
        End If


    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown


        If ((e.KeyCode = Keys.Escape) And Not embedded_mode) Then
            Me.Close()
        End If


    End Sub
End Class
