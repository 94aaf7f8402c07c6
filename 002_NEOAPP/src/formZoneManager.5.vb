Option Explicit On

Imports MELDAREL.Device

Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

    Protected Friend Delegate Sub evSendInfoEventHandler(ByVal text As String, ByVal Color As Color, ByVal bold As Boolean, ByVal sender As Object)

#Region "Properties"


#End Region

    Private Sub UpdateTxIpAddress()
        ' Without a started screen and a connected isNeoPlus unit, the label keeps its
        ' previous text.
        If Iniciado AndAlso neo IsNot Nothing AndAlso neo.Connected AndAlso neo.NeoConfig.deviceInfo.isNeoPlus Then

            ' Shown as is when the bundle falls outside 1 to 255, so the device is only
            ' queried within that range.
            Dim Txaddr As String = "0.0.0.0"
            If (numTxCobranetBundle.Value >= 1) And (numTxCobranetBundle.Value <= 255) Then
                neo.fbGetAesStreamInfo(CInt(numTxCobranetBundle.Value), Txaddr)
            End If
            labelTxIpAddr.Text = Txaddr
        End If
    End Sub

    Private Sub btnSaveZoneManager_Click(sender As Object, e As EventArgs) Handles btnSaveZoneManager.Click
        ' Otherwise the click does nothing.
        If Iniciado AndAlso neo IsNot Nothing AndAlso neo.Connected AndAlso neo.NeoConfig.deviceInfo.isNeoPlus Then
            neo.foSaveZoneManagerValues()
        End If
    End Sub

End Class
