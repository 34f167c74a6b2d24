' Reads and writes a Bluetooth module's settings over a serial port with AT commands, all from one
' form. The Read button builds the shared Rs232 port from the chosen COM name and checks the link
' with a bare AT. It then calls the read routines in a fixed order to fill the form's fields. Each
' Set button later reopens that same port object, sends one write command and closes the port.
' Replies count only when they start with OK, and values are cut out at fixed character offsets.
' The window position and chosen port are kept in My.Settings between runs.
Imports System.IO.Ports

Public Class Main
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetBounds(My.Settings.FormX, My.Settings.FormY, Me.Width, Me.Height)

        ' The progress box is placed here and stays hidden until a read is under way.
        boxRead.Location = New Point(170, 200)
        boxRead.Visible = False

        ' Only ports present at startup are listed, sorted by name. The saved port name is then
        ' put back as text even if it is no longer in the list.
        For Each s As String In SerialPort.GetPortNames()
            cboCom.Items.Add(s)
        Next
        cboCom.Sorted = True
        cboCom.Text = My.Settings.ComPort
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A minimized window sits off-screen, so its normal position is saved instead.
        Dim p As Point = If(Me.WindowState = FormWindowState.Minimized, Me.RestoreBounds.Location, Me.Location)
        My.Settings.FormX = p.X
        My.Settings.FormY = p.Y
        ' The port is saved as typed or selected text, so Main_Load can restore a name that is
        ' missing from the list.
        My.Settings.ComPort = cboCom.Text
        My.Settings.Save()
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ' A new port object is built on every Read click at 9600 baud, 8 data bits, no parity, one
        ' stop bit. The Set buttons reuse whatever object the last Read click stored here.
        Rs232 = New SerialPort(cboCom.Text, 9600, Parity.None, 8, StopBits.One)

        ' Controls are disabled before the transfer and enabled again by closeStatus after the
        ' Try, on both success and failure.
        openStatus()

        Try
            If Not Rs232.IsOpen Then
                Rs232.Open()
            End If

            ' The handshake must return exactly OK plus CRLF. An empty reply is reported as a
            ' timeout, and any other reply as a bad response.
            Dim msg As String = SendStr("AT" & vbCrLf, 500, 1, 100)
            If msg = "OK" & vbCrLf Then
                boxRead.Visible = True
                barRead.Value = 1

                ' The read routines run in this order, and each updates the progress bar by one
                ' step from 1 to 8. The idle and name steps may also write to the module, not just
                ' read it.
                readIDLE()              '0秒，不自動轉IDLE
                readNAME()              '模組名稱，確認為BT-DXT
                barRead.Value = 2

                readLaddr()             '讀取模組位址
                barRead.Value = 3
                readVer()               '讀取模組韌體版本
                barRead.Value = 4
                readClass()             '讀取模組功率等級
                barRead.Value = 5
                readMode()              '讀取主從模式
                barRead.Value = 6
                readPassWord1()         '讀取密碼
                barRead.Value = 7
                readSpeed()             '讀取傳輸速率
                barRead.Value = 8
                readAddrList()          '讀取配對模組位址
                boxRead.Visible = False
                MessageBox.Show("藍芽模組狀態，讀取完畢 !!", "藍芽模組狀態", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf msg = "" Then
                MessageBox.Show("藍芽模組無法連線，通訊愈時 !!", "讀取藍芽模組參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("藍芽模組，通訊回應不正確 !!", "讀取藍芽模組參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Rs232.Close()

        Catch ex As Exception
            ' On an exception the progress box is hidden and the port closed, so the form does not
            ' stay in mid-read state.
            boxRead.Visible = False
            Rs232.Close()
            MessageBox.Show(ex.Message, "讀取藍芽模組參數", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        closeStatus()
    End Sub
    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim frm As New About
        frm.ShowDialog()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub readIDLE()
        Dim msg As String = SendStr("AT+AUTO_IDLE?" & vbCrLf, 500, 1, 100)
        ' The reply starts with OK plus CRLF (4 characters) and then "+AUTO_IDLE=" (11
        ' characters), so the flag sits at offset 15. AUTO_IDLE=0 is written only when that flag
        ' reads 1.
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" AndAlso msg.Substring(15, 1) = "1" Then
            msg = SendStr("AT+AUTO_IDLE=0" & vbCrLf, 500, 1, 100)
        End If
    End Sub
    Private Sub readNAME()
        Dim msg As String = SendStr("AT+NAME?" & vbCrLf, 500, 1, 100)
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            ' The name is rewritten only when the reply does not already contain BT-DXT anywhere.
            If msg.IndexOf("BT-DXT") < 0 Then
                msg = SendStr("AT+NAME=BT-DXT" & vbCrLf, 500, 1, 100)
            End If
        End If
    End Sub
    Private Sub readLaddr()
        Dim msg As String = SendStr("AT+LADDR?" & vbCrLf, 500, 1, 100)
        txtLADDR.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            '+LADDR=001122AA55AA
            '01234567890123456789
            txtLADDR.Text = msg.Substring(11, 12)
        End If
    End Sub
    Private Sub readVer()
        Dim msg As String = SendStr("AT+VERSION?" & vbCrLf, 500, 1, 100)
        txtVer.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            'OK
            '+VERSION=dxtlyzm-20110304-Linkit5.1,4582 Bytes
            '01234567890123456789012345678901234567890123
            Dim p As Integer = msg.IndexOf("dxtlyzm")
            Dim e As Integer = msg.IndexOf("link", StringComparison.OrdinalIgnoreCase)
            ' Tracing "dxtlyzm-ABCD-Link": p is 0, so the start is 8 ('A'), and e is 13, so the
            ' length is 13 - 9 = 4, giving "ABCD". The separator in front of Link is left out. The
            ' Link search ignores case, so it matches "Linkit".
            txtVer.Text = msg.Substring(p + 8, (e - (p + 9)))
        End If
    End Sub
    Private Sub readClass()
        Dim msg As String = SendStr("AT+CLASS?" & vbCrLf, 500, 1, 100)
        txtClass.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            ' Offset 11 comes from OK plus CRLF (4) and "+CLASS=" (7). Any digit other than 1 or 2
            ' leaves the field blank.
            Dim str As String = msg.Substring(11, 1)
            If str = "1" Then
                txtClass.Text = "Class 1"
            ElseIf str = "2" Then
                txtClass.Text = "Class 2"
            End If
        End If
    End Sub
    Private Sub readMode()
        Dim msg As String = SendStr("ATR?" & vbCrLf, 500, 1, 100)
        cboMode.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            ' A single digit at fixed offset 10 chooses the role. 0 shows as Slave, 1 as Master,
            ' and anything else leaves the box empty.
            Dim str As String = msg.Substring(10, 1)
            If str = "0" Then
                cboMode.Text = "Slave"
            ElseIf str = "1" Then
                cboMode.Text = "Master"
            End If
        End If
    End Sub
    Private Sub readPassWord1()
        Dim msg As String = SendStr("AT+PASSWORD1?" & vbCrLf, 500, 1, 100)
        cboPassWord1.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            'OK
            '+PASSWORD1=1234
            '0123456789012345
            cboPassWord1.Text = msg.Substring(15, 4)
        End If
    End Sub
    Private Sub readSpeed()
        Dim msg As String = SendStr("ATL?" & vbCrLf, 500, 1, 100)
        cboSpeed.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            ' Drops the first 10 characters and the last 2. For a reply of length 16 that leaves
            ' the 4 characters at offsets 10 to 13.
            cboSpeed.Text = msg.Substring(10, (msg.Length - 12))
        End If
    End Sub
    Private Sub readAddrList()
        ' This read passes 200 as the last argument, where every other call uses 100.
        Dim msg As String = SendStr("AT+ADDR_LIST?" & vbCrLf, 500, 1, 200)
        txtAddrList.Text = ""
        If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
            ' Drops the first 17 characters and the final one, leaving the whole list text as it
            ' was received.
            txtAddrList.Text = msg.Substring(17, (msg.Length - 18))
        End If
    End Sub

    Private Sub btnMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode.Click
        ' An empty box means no read has filled it yet, so nothing is sent.
        If cboMode.Text = "" Then
            MessageBox.Show("沒有資料 !!", "主/從模式，設定", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            If Not Rs232.IsOpen Then
                Rs232.Open()
            End If

            Dim msg As String
            ' Only "Master" or "Slave" send a command. Typing into this box is blocked, so its
            ' text comes from readMode or from the list.
            If cboMode.Text = "Master" Then
                msg = SendStr("ATR1" & vbCrLf, 500, 1, 100)
                If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
                    MessageBox.Show("【主模式】設定完成 !!", "主/從模式，設定", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Rs232.Close()
                    Exit Sub
                End If
            End If

            If cboMode.Text = "Slave" Then
                msg = SendStr("ATR0" & vbCrLf, 500, 1, 100)
                If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
                    MessageBox.Show("【從模式】設定完成 !!", "主/從模式，設定", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Rs232.Close()
                    Exit Sub
                End If
            End If

            ' Reached when neither command got an OK. The box is cleared so a failed write does
            ' not look like the module's current value.
            MessageBox.Show("通訊錯誤，主/從模式，設定失敗 !!", "主/從模式，設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboMode.Text = ""
            Rs232.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "主/從模式，設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnPassWord1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassWord1.Click
        If cboPassWord1.Text = "" Then
            MessageBox.Show("沒有資料 !!", "密碼設定", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            If Not Rs232.IsOpen Then
                Rs232.Open()
            End If

            ' The box text is sent as it stands, with no length or character check here.
            Dim msg As String = SendStr("AT+PASSWORD1=" & cboPassWord1.Text & vbCrLf, 500, 1, 100)
            If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
                MessageBox.Show("【密碼】設定完成 !!", "密碼設定", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Rs232.Close()
                Exit Sub
            End If

            MessageBox.Show("通訊錯誤，密碼設定失敗 !!", "密碼設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboPassWord1.Text = ""
            Rs232.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "密碼設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeed.Click
        If cboSpeed.Text = "" Then
            MessageBox.Show("沒有資料 !!", "傳輸速率設定", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            If Not Rs232.IsOpen Then
                Rs232.Open()
            End If

            '0 = 1200
            '1 = 2400
            '2 = 4800
            '3 = 9600
            '4 = 19200
            '5 = 38400
            '6 = 57600
            '7 = 115200
            Dim msg As String = SendStr("ATL" & cboSpeed.SelectedIndex & vbCrLf, 500, 1, 100)
            If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
                MessageBox.Show("【傳輸速率】設定完成 !!", "傳輸速率設定", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Rs232.Close()
                Exit Sub
            End If

            MessageBox.Show("通訊錯誤，傳輸速率設定失敗 !!", "傳輸速率設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboSpeed.Text = ""
            Rs232.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "傳輸速率設定", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClearAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAddr.Click
        If txtAddrList.Text = "" Then
            MessageBox.Show("沒有資料 !!", "清除藍芽位址", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim str As String = "清除後，藍芽模組將重新配對 ~~" & vbCrLf & vbCrLf
        str += "已經配對成功，請勿再執行 !!"
        ' Asks for confirmation first, because clearing makes the module pair again.
        If MsgBox(str, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "確認") = MsgBoxResult.Yes Then
            Try
                If Not Rs232.IsOpen Then
                    Rs232.Open()
                End If

                Dim msg As String = SendStr("AT+CLEARADDR" & vbCrLf, 500, 1, 100)
                If msg.Length > 0 AndAlso msg.Substring(0, 2) = "OK" Then
                    ' The list is read again while the port is still open, so the box shows the
                    ' module's state after the clear.
                    readAddrList()
                    MessageBox.Show("清除藍芽位址完成 !!", "清除", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Rs232.Close()
                    Exit Sub
                End If

                MessageBox.Show("通訊錯誤，清除藍芽位址失敗 !!", "清除", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtAddrList.Text = ""
                Rs232.Close()

            Catch ex As Exception
                Rs232.Close()
                MessageBox.Show(ex.Message, "清除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub cboMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        ' Replacing each typed character with a null character stops typing from changing the
        ' text, so selection or the read routines set it.
        e.KeyChar = vbNullChar
    End Sub
    Private Sub cboSpeed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSpeed.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    ''' <summary>
    ''' Blocks every action that would use or replace Rs232 while a read is running. Exit stays
    ''' enabled and takes the focus.
    ''' </summary>
    Private Sub openStatus()
        btnMode.Enabled = False
        btnPassWord1.Enabled = False
        btnSpeed.Enabled = False
        btnClearAddr.Enabled = False

        btnRead.Enabled = False
        btnAbout.Enabled = False
        cboCom.Enabled = False
        btnExit.Focus()
    End Sub
    Private Sub closeStatus()
        btnMode.Enabled = True
        btnPassWord1.Enabled = True
        btnSpeed.Enabled = True
        btnClearAddr.Enabled = True

        btnRead.Enabled = True
        btnAbout.Enabled = True
        cboCom.Enabled = True
        btnExit.Focus()
    End Sub
End Class
