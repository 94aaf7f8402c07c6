Imports NEOAPP

''' <summary>Device discovery (formMELDARELDiscover over MELDAREL_Discover) against the device stand-in.</summary>
Public Class DiscoverTests

    Private Function OpenDiscover(ByVal dev As DeviceProcess) As formMELDARELDiscover
        Dim f As New formMELDARELDiscover(True)
        f.EnablePortConfiguration()
        f.Show()
        f.numUDPPort.Value = dev.Port
        f.checkUnicastSend.Checked = True
        f.textIP.Text = dev.Ip
        Return f
    End Function

    <Fact>
    Public Sub DiscoverFindsTheDeviceAndExitConnectReturnsItsAddress()
        Using dev As New DeviceProcess("127.0.0.1", 60110, "--serial", "777", "--mac", "00:50:C2:00:00:77")
            Dim f As formMELDARELDiscover = OpenDiscover(dev)
            Ui.Click(f.btnDiscover)
            Assert.Equal(1, f.dgDevices.Rows.Count)
            Dim row As DataGridViewRow = f.dgDevices.Rows(0)
            Assert.Equal("777", row.Cells(1).Value)
            Assert.Equal("00:50:C2:00:00:77", row.Cells(2).Value)
            Assert.Equal("127.0.0.1", row.Cells(3).Value)
            row.Selected = True
            Ui.Click(f.btnConnect)
            ' After Connect, DirectConnectIp holds the selected row's address.
            Assert.Equal("127.0.0.1", f.DirectConnectIp)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub IdentifyAndNewIpReachTheSelectedDevice()
        Using dev As New DeviceProcess("127.0.0.1", 60111)
            Dim f As formMELDARELDiscover = OpenDiscover(dev)
            Ui.Click(f.btnDiscover)
            f.dgDevices.Rows(0).Selected = True
            f.numIdDuration.Value = 7
            Ui.Click(f.btnIdentify)
            ' The 7 from numIdDuration must reach the device as the identify time.
            Assert.True(dev.WaitFor("IDENTIFY 7 s"))

            f.textNewIP.Text = "127.0.0.3"
            Ui.Click(f.btnSetIP)
            Assert.True(dev.WaitFor("SETIP 127.0.0.3"))
            ' Discovery is repeated at the new address, and the row shows it.
            f.textIP.Text = "127.0.0.3"
            Ui.Click(f.btnDiscover)
            Assert.Equal("127.0.0.3", f.dgDevices.Rows(0).Cells(3).Value)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FactoryResetIsSentOnlyAfterConfirmation()
        Using dev As New DeviceProcess("127.0.0.1", 60112)
            Dim f As formMELDARELDiscover = OpenDiscover(dev)
            Ui.Click(f.btnDiscover)
            f.dgDevices.Rows(0).Selected = True
            ' Cancel is queued before the click that opens the confirmation. WaitFor then returns
            ' False after 800 ms without the reset.
            Ui.AnswerNextDialog("Cancel")
            Ui.Click(f.btnFactoryReset)
            Assert.False(dev.WaitFor("HARDRESET", 800))
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnFactoryReset)
            Assert.True(dev.WaitFor("HARDRESET"))
            f.Close()
        End Using
    End Sub
End Class
