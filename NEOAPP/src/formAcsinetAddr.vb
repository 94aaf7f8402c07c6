' Builds a grid of the multicast addresses for one domain/cluster ID (one control row, then
' sixteen audio stream rows), filled once from the constructor, and offers a right-click Copy of
' the selected cells.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Drawing

Public Class formAcsinetAddr

    '==================================================

    Public Sub New(blockId As UInt16)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        '-----
        dataGridTitleLabel.Text = String.Format("Multicast addresses for ACSINet Domain/Cluster ID: {0}", blockId)

        showAcsinetAddressesInDatagridView(blockId)

    End Sub

    '-------------------------------------------------------------------

    Private Sub showAcsinetAddressesInDatagridView(blockId As UInt16)

        ' IDs outside 1 to 128 leave the grid empty while the title still shows the ID; the check
        ' also keeps the CByte conversions below in range.
        If blockId < 1 Or blockId > 128 Then Exit Sub

        dataGridViewAddr.Rows.Clear()
        dataGridViewAddr.Rows.Add("Control", acsinet_getControlAddrText(CByte(blockId)))

        ' Stream numbers run 1 to 16, giving rows labelled like "Audio Stream 3".
        For streamId As Byte = 1 To 16
            dataGridViewAddr.Rows.Add("Audio Stream " & streamId, acsinet_getAudioAddrText(CByte(blockId), streamId))
        Next

    End Sub

    '=====================================================================

    Private Sub dataGridViewAddr_MouseClick(sender As Object, e As MouseEventArgs) Handles dataGridViewAddr.MouseClick
        If (e.Button = MouseButtons.Right) Then
            Dim dgvMenu As New ContextMenuStrip()
            ' A new menu is built on every right click.
            AddHandler dgvMenu.Items.Add("Copy").Click,
                Sub()
                    Dim content As DataObject = dataGridViewAddr.GetClipboardContent()
                    ' GetClipboardContent returns Nothing when no cells are selected, so the
                    ' clipboard is then left unchanged.
                    If content IsNot Nothing Then
                        Clipboard.SetDataObject(content)
                    End If
                End Sub
            ' The mouse coordinates are relative to the grid, so the menu opens at the pointer.
            dgvMenu.Show(dataGridViewAddr, New Point(e.X, e.Y))
        Else
            Return
        End If
    End Sub

    '=====================================================================

End Class
