' The serial jobs, through Main, with the module stand-in on the other end of the port.
Public Class SerialTests
    ''' <summary>
    ''' Title of the dialog that a failed read shows; the tests below expect it whenever the module
    ''' gives no usable answer or the port cannot open.
    ''' </summary>
    Private Const ReadTitle As String = "讀取藍芽模組參數"

    ''' <summary>
    ''' The form is shown before the port is set, so the port typed here replaces the one that
    ''' loading restores from the saved settings.
    ''' </summary>
    Private Shared Function Shown(ByVal port As String) As Main
        Dim f As New Main
        f.Show()
        f.cboCom.Text = port
        Return f
    End Function

    Private Shared Function Read(ByVal f As Main) As List(Of String)
        ' Clicks Read and answers every dialog that opens with OK, returning their titles in the
        ' order they appeared.
        Return Answering(Sub() f.btnRead.PerformClick(), DialogResult.OK)
    End Function

    Private Shared Sub AssertButtonsEnabled(ByVal f As Main)
        ' Each job must leave every one of these controls enabled again, including after a
        ' failure, so further jobs can be run.
        For Each c As Control In {f.btnMode, f.btnPassWord1, f.btnSpeed, f.btnClearAddr, f.btnRead, f.btnAbout, f.cboCom}
            Assert.True(c.Enabled, c.Name)
        Next
    End Sub

    <Fact>
    Public Sub ReadFillsEveryFieldAndSetsIdleAndName()
        Using m As New BluetoothModule, f = Shown(m.PortName)
            ' A read of the module's defaults shows one status dialog and fills the boxes from the
            ' replies: the version text keeps only its date part, the class gets a "Class "
            ' prefix, role 0 shows as Slave, and speed position 3 shows as 9600.
            Assert.Equal({"藍芽模組狀態"}, Read(f))
            Assert.Equal(m.Address, f.txtLADDR.Text)
            Assert.Equal("20120518", f.txtVer.Text)
            Assert.Equal("Class 2", f.txtClass.Text)
            Assert.Equal("Slave", f.cboMode.Text)
            Assert.Equal("1234", f.cboPassWord1.Text)
            Assert.Equal("9600", f.cboSpeed.Text)
            Assert.Equal(3, f.cboSpeed.SelectedIndex)
            Assert.Equal(String.Join(vbCrLf, m.Paired), f.txtAddrList.Text.TrimEnd())
            ' The module's own settings change, which shows that the read also sends settings that
            ' turn auto-idle off and set the name.
            Assert.Equal("0", m.AutoIdle)
            Assert.Equal("BT-DXT", m.Name)
            Assert.False(f.boxRead.Visible)
            AssertButtonsEnabled(f)

            ' The reply's documented form has the marker with a capital letter.
            m.Version = "dxtlyzm-20120518-Linkit5.2,4600 Bytes"
            Assert.Equal({"藍芽模組狀態"}, Read(f))
            Assert.Equal("20120518", f.txtVer.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadReportsASilentPortABadReplyAndAPortThatCannotOpen()
        Using m As New BluetoothModule With {.Silent = True}, f = Shown(m.PortName)
            ' With no replies at all, the read shows only the failure dialog, leaves the address
            ' empty and changes nothing on the module.
            Assert.Equal({ReadTitle}, Read(f))
            Assert.Equal("", f.txtLADDR.Text)
            Assert.Equal("1", m.AutoIdle)
            AssertButtonsEnabled(f)

            ' A version without its markers stops the read, which still closes the port.
            m.Silent = False
            m.Version = "5.2,4600 Bytes"
            Assert.Equal({ReadTitle}, Read(f))
            ' Even after a failed read, the port must be closed again, or the next job could not
            ' open it.
            Assert.False(Rs232.IsOpen)

            ' A path that names no device makes the open itself fail, and the read then reports it
            ' the same way as a silent module.
            f.cboCom.Text = "/dev/no-such-port"
            Assert.Equal({ReadTitle}, Read(f))
            Assert.False(f.boxRead.Visible)
            AssertButtonsEnabled(f)
        End Using
    End Sub

    <Fact>
    Public Sub SetModeReachesTheModule()
        Using m As New BluetoothModule, f = Shown(m.PortName)
            Read(f)
            ' Master should reach the module as role 1.
            f.cboMode.Text = "Master"
            Assert.Equal({"主/從模式，設定"}, Answering(Sub() f.btnMode.PerformClick(), DialogResult.OK))
            Assert.Equal("1", m.Role)
            ' The box is cleared before reading again, so Master can only come back from the
            ' module and not from the earlier text.
            f.cboMode.Text = ""
            Read(f)
            Assert.Equal("Master", f.cboMode.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SetPasswordReachesTheModule()
        Using m As New BluetoothModule, f = Shown(m.PortName)
            Read(f)
            f.cboPassWord1.Text = "8888"
            Assert.Equal({"密碼設定"}, Answering(Sub() f.btnPassWord1.PerformClick(), DialogResult.OK))
            Assert.Equal("8888", m.Password)
            ' Clearing the box first proves that 8888 was read back from the module.
            f.cboPassWord1.Text = ""
            Read(f)
            Assert.Equal("8888", f.cboPassWord1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SetSpeedSendsTheListPosition()
        Using m As New BluetoothModule, f = Shown(m.PortName)
            Read(f)
            ' The list position is sent rather than the rate: position 7 becomes ATL7, the module
            ' stores 7, and reading it back gives its eighth rate, 115200.
            f.cboSpeed.SelectedIndex = 7
            Assert.Equal({"傳輸速率設定"}, Answering(Sub() f.btnSpeed.PerformClick(), DialogResult.OK))
            Assert.Equal(7, m.Speed)
            f.cboSpeed.SelectedIndex = 0
            Read(f)
            Assert.Equal("115200", f.cboSpeed.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyBoxesWarnAndSendNothing()
        Using m As New BluetoothModule, f = Shown(m.PortName)
            Read(f)
            f.cboMode.Text = ""
            f.cboPassWord1.Text = ""
            f.cboSpeed.Text = ""
            f.txtAddrList.Text = ""
            ' Each button with an empty box shows only its own warning dialog, and the module
            ' keeps its password, speed position and both paired addresses.
            Assert.Equal({"主/從模式，設定"}, Answering(Sub() f.btnMode.PerformClick(), DialogResult.OK))
            Assert.Equal({"密碼設定"}, Answering(Sub() f.btnPassWord1.PerformClick(), DialogResult.OK))
            Assert.Equal({"傳輸速率設定"}, Answering(Sub() f.btnSpeed.PerformClick(), DialogResult.OK))
            Assert.Equal({"清除藍芽位址"}, Answering(Sub() f.btnClearAddr.PerformClick(), DialogResult.OK))
            Assert.Equal("1234", m.Password)
            Assert.Equal(3, m.Speed)
            Assert.Equal(2, m.Paired.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ClearPairingRecordOnlyWhenAnsweredYes()
        Using m As New BluetoothModule, f = Shown(m.PortName)
            Read(f)
            ' Answering No to the confirmation stops the job, so no second dialog opens and both
            ' paired addresses remain.
            Assert.Equal({"確認"}, Answering(Sub() f.btnClearAddr.PerformClick(), DialogResult.No))
            Assert.Equal(2, m.Paired.Count)

            ' Yes goes only to the confirmation dialog; the dialog that reports the clearing gets
            ' OK.
            Dim titles = Answering(Sub() f.btnClearAddr.PerformClick(),
                                   Sub(d) d.DialogResult = If(d.Text = "確認", DialogResult.Yes, DialogResult.OK))
            Assert.Equal({"確認", "清除"}, titles)
            Assert.Empty(m.Paired)
            ' The address box is emptied from the module's now-empty list.
            Assert.Equal("", f.txtAddrList.Text.Trim())
        End Using
    End Sub
End Class
