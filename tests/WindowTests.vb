<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class WindowTests
    ''' <summary>
    ''' These saved settings are shared by every Main, so each test sets the values it needs before
    ''' it creates the form.
    ''' </summary>
    Private ReadOnly Settings As WindowsApplication1.My.MySettings = WindowsApplication1.My.MySettings.Default

    <Fact>
    Public Sub StartRestoresPositionAndShowsSortedPortsAndSavedPort()
        ' The values are set before the form is created, so that loading reads them.
        Settings.FormX = 40
        Settings.FormY = 30
        Settings.ComPort = "COM99"
        Using f As New Main
            f.Show()
            Assert.Equal(New Point(40, 30), f.Location)
            Dim names As String() = IO.Ports.SerialPort.GetPortNames()
            ' The box should list the machine's ports sorted by culture-aware string order.
            Array.Sort(names, StringComparer.CurrentCulture)
            Assert.Equal(names, f.cboCom.Items.Cast(Of String)().ToArray())
            ' The saved port is shown even when it is not one of the listed ports.
            Assert.Equal("COM99", f.cboCom.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitSavesPositionAndPortForTheNextStart()
        ' The test starts from default settings, so any position seen later can only come from the
        ' exit.
        Settings.Reset()
        Using f As New Main
            f.Show()
            f.Location = New Point(70, 80)
            f.cboCom.Text = "/dev/ttyUSB7"
            f.btnExit.PerformClick()
            Assert.True(f.IsDisposed)
        End Using
        ' Reload reads the settings back in, so the second form sees only what exiting kept.
        Settings.Reload()
        Using f As New Main
            f.Show()
            Assert.Equal(New Point(70, 80), f.Location)
            Assert.Equal("/dev/ttyUSB7", f.cboCom.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensAndItsButtonClosesIt()
        Using f As New Main
            f.Show()
            Dim shown As String = Nothing
            Dim titles = Answering(Sub() f.btnAbout.PerformClick(),
                                   Sub(d)
                                       ' The label is read before OK closes the dialog.
                                       shown = CType(d, About).lblTitle.Text
                                       CType(d, About).btnOK.PerformClick()
                                   End Sub)
            Assert.Equal({"關於"}, titles)
            Assert.Contains(f.GetType().Assembly.GetName().Version.ToString(), shown)
            Assert.False(Application.OpenForms.OfType(Of About)().Any())
        End Using
    End Sub
End Class
