''' <summary>
''' Checks that the main window shows settings written beforehand through clsConnection2 and clsSMS,
''' and writes a changed validity back. It also checks that the About box reports the program as
''' unregistered, and that closing the window disconnects the modem it connected.
''' </summary>
<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub MainWindowLoadsItsSettingsStaysUnregisteredAndCleansUpOnClose()
        FreshStart()
        Dim settings As New clsConnection2()
        settings.HttpPostAddress = "http://127.0.0.1:9/send?to=%to%"
        Dim sms As New clsSMS() With {.Validity = 120}
        Dim main As New frmSMSReciever()
        main.Show()
        Assert.Equal("http://127.0.0.1:9/send?to=%to%", main.txtHttpPostAddress.Text)
        Assert.Equal(120D, main.numValidity.Value)
        ' An arrow click changes the value without a Click under Mono.
        main.numValidity.Value = 100
        ' The test expects a fresh clsSMS to read 100, so changing the box must store the new
        ' value straight away.
        Assert.Equal(100S, New clsSMS().Validity)

        Dim licence As String = Nothing
        Dim registerShown As Boolean
        ' The handler only sees modal forms, so About opens modal; PerformClick returns once the
        ' handler closes it.
        Using t As Timer = AnswerDialogs(Sub(f)
                                             Dim about As frmAbout = TryCast(f, frmAbout)
                                             If about Is Nothing Then Return
                                             licence = about.lblRegister.Text
                                             registerShown = about.btnRegister.Visible
                                             about.Close()
                                         End Sub)
            main.btnAbout.PerformClick()
        End Using
        Assert.Equal("UNREGISTERED!", licence)
        Assert.True(registerShown)

        main.cboConnectionMode.SelectedIndex = 1
        main.cboPort1.Text = "COM7"
        main.btnConnect.PerformClick()
        ' The modem is a private field, read by reflection; the same object is checked again after
        ' Close.
        Dim modem As mCore.SMS = CType(Field(main, "_objATmodem"), mCore.SMS)
        Assert.True(modem.IsConnected)
        main.Close()
        Assert.False(modem.IsConnected)
    End Sub

End Class
