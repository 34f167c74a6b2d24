<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboCom = New System.Windows.Forms.ComboBox
        Me.btnRead = New System.Windows.Forms.Button
        Me.boxModule = New System.Windows.Forms.GroupBox
        Me.cboMode = New System.Windows.Forms.ComboBox
        Me.cboPassWord1 = New System.Windows.Forms.ComboBox
        Me.btnPassWord1 = New System.Windows.Forms.Button
        Me.btnMode = New System.Windows.Forms.Button
        Me.txtClass = New System.Windows.Forms.TextBox
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLADDR = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cboSpeed = New System.Windows.Forms.ComboBox
        Me.btnSpeed = New System.Windows.Forms.Button
        Me.txtData = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnClearAddr = New System.Windows.Forms.Button
        Me.txtAddrList = New System.Windows.Forms.TextBox
        Me.boxRead = New System.Windows.Forms.GroupBox
        Me.barRead = New System.Windows.Forms.ProgressBar
        Me.boxModule.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.boxRead.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "電腦通訊埠:"
        '
        'cboCom
        '
        Me.cboCom.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCom.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboCom.Location = New System.Drawing.Point(106, 16)
        Me.cboCom.Name = "cboCom"
        Me.cboCom.Size = New System.Drawing.Size(103, 24)
        Me.cboCom.TabIndex = 6
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.SystemColors.Control
        Me.btnRead.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Image = CType(resources.GetObject("btnRead.Image"), System.Drawing.Image)
        Me.btnRead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRead.Location = New System.Drawing.Point(370, 293)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(183, 42)
        Me.btnRead.TabIndex = 2
        Me.btnRead.Text = "讀取藍芽模組參數"
        Me.btnRead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'boxModule
        '
        Me.boxModule.Controls.Add(Me.cboMode)
        Me.boxModule.Controls.Add(Me.cboPassWord1)
        Me.boxModule.Controls.Add(Me.btnPassWord1)
        Me.boxModule.Controls.Add(Me.btnMode)
        Me.boxModule.Controls.Add(Me.txtClass)
        Me.boxModule.Controls.Add(Me.txtVer)
        Me.boxModule.Controls.Add(Me.Label7)
        Me.boxModule.Controls.Add(Me.txtLADDR)
        Me.boxModule.Controls.Add(Me.Label10)
        Me.boxModule.Controls.Add(Me.Label5)
        Me.boxModule.Controls.Add(Me.Label4)
        Me.boxModule.Controls.Add(Me.Label3)
        Me.boxModule.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxModule.Location = New System.Drawing.Point(16, 58)
        Me.boxModule.Name = "boxModule"
        Me.boxModule.Size = New System.Drawing.Size(279, 204)
        Me.boxModule.TabIndex = 4
        Me.boxModule.TabStop = False
        Me.boxModule.Text = "模組狀態"
        '
        'cboMode
        '
        Me.cboMode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboMode.Items.AddRange(New Object() {"Master", "Slave"})
        Me.cboMode.Location = New System.Drawing.Point(111, 128)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(98, 24)
        Me.cboMode.TabIndex = 7
        '
        'cboPassWord1
        '
        Me.cboPassWord1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPassWord1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboPassWord1.Items.AddRange(New Object() {"8888"})
        Me.cboPassWord1.Location = New System.Drawing.Point(111, 162)
        Me.cboPassWord1.MaxLength = 4
        Me.cboPassWord1.Name = "cboPassWord1"
        Me.cboPassWord1.Size = New System.Drawing.Size(98, 24)
        Me.cboPassWord1.TabIndex = 9
        '
        'btnPassWord1
        '
        Me.btnPassWord1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPassWord1.Location = New System.Drawing.Point(215, 162)
        Me.btnPassWord1.Name = "btnPassWord1"
        Me.btnPassWord1.Size = New System.Drawing.Size(45, 24)
        Me.btnPassWord1.TabIndex = 11
        Me.btnPassWord1.Text = "設定"
        Me.btnPassWord1.UseVisualStyleBackColor = True
        '
        'btnMode
        '
        Me.btnMode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode.Location = New System.Drawing.Point(215, 128)
        Me.btnMode.Name = "btnMode"
        Me.btnMode.Size = New System.Drawing.Size(45, 24)
        Me.btnMode.TabIndex = 10
        Me.btnMode.Text = "設定"
        Me.btnMode.UseVisualStyleBackColor = True
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(111, 94)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.ReadOnly = True
        Me.txtClass.Size = New System.Drawing.Size(149, 23)
        Me.txtClass.TabIndex = 5
        '
        'txtVer
        '
        Me.txtVer.Location = New System.Drawing.Point(111, 60)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.ReadOnly = True
        Me.txtVer.Size = New System.Drawing.Size(149, 23)
        Me.txtVer.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(64, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "密碼:"
        '
        'txtLADDR
        '
        Me.txtLADDR.Location = New System.Drawing.Point(111, 26)
        Me.txtLADDR.MaxLength = 12
        Me.txtLADDR.Name = "txtLADDR"
        Me.txtLADDR.ReadOnly = True
        Me.txtLADDR.Size = New System.Drawing.Size(149, 23)
        Me.txtLADDR.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "功率模式:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "主/從模式:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "韌體版本:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "藍芽位址:"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.Location = New System.Drawing.Point(471, 417)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(82, 42)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "離開"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnAbout
        '
        Me.btnAbout.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbout.Location = New System.Drawing.Point(471, 365)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(82, 42)
        Me.btnAbout.TabIndex = 1
        Me.btnAbout.Text = "關於"
        Me.btnAbout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.cboSpeed)
        Me.GroupBox1.Controls.Add(Me.btnSpeed)
        Me.GroupBox1.Controls.Add(Me.txtData)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 281)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(279, 178)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "模組通訊參數"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(111, 136)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(68, 23)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Text = "1"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 101)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(68, 23)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Text = "None"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboSpeed
        '
        Me.cboSpeed.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSpeed.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSpeed.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cboSpeed.Location = New System.Drawing.Point(111, 30)
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(98, 24)
        Me.cboSpeed.TabIndex = 1
        '
        'btnSpeed
        '
        Me.btnSpeed.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpeed.Location = New System.Drawing.Point(215, 29)
        Me.btnSpeed.Name = "btnSpeed"
        Me.btnSpeed.Size = New System.Drawing.Size(45, 24)
        Me.btnSpeed.TabIndex = 2
        Me.btnSpeed.Text = "設定"
        Me.btnSpeed.UseVisualStyleBackColor = True
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(111, 66)
        Me.txtData.Name = "txtData"
        Me.txtData.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(68, 23)
        Me.txtData.TabIndex = 4
        Me.txtData.Text = "8"
        Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "停止位元:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "檢查位元:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "資料位元:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(33, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "傳輸速率:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnClearAddr)
        Me.GroupBox2.Controls.Add(Me.txtAddrList)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(321, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 204)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "模組連線記錄"
        '
        'btnClearAddr
        '
        Me.btnClearAddr.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearAddr.Location = New System.Drawing.Point(169, 165)
        Me.btnClearAddr.Name = "btnClearAddr"
        Me.btnClearAddr.Size = New System.Drawing.Size(45, 24)
        Me.btnClearAddr.TabIndex = 11
        Me.btnClearAddr.Text = "清除"
        Me.btnClearAddr.UseVisualStyleBackColor = True
        '
        'txtAddrList
        '
        Me.txtAddrList.Location = New System.Drawing.Point(18, 29)
        Me.txtAddrList.MaxLength = 12
        Me.txtAddrList.Multiline = True
        Me.txtAddrList.Name = "txtAddrList"
        Me.txtAddrList.ReadOnly = True
        Me.txtAddrList.Size = New System.Drawing.Size(196, 130)
        Me.txtAddrList.TabIndex = 2
        '
        'boxRead
        '
        Me.boxRead.Controls.Add(Me.barRead)
        Me.boxRead.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxRead.Location = New System.Drawing.Point(236, 3)
        Me.boxRead.Name = "boxRead"
        Me.boxRead.Size = New System.Drawing.Size(236, 59)
        Me.boxRead.TabIndex = 8
        Me.boxRead.TabStop = False
        Me.boxRead.Text = "讀取中..."
        '
        'barRead
        '
        Me.barRead.Location = New System.Drawing.Point(15, 21)
        Me.barRead.Maximum = 8
        Me.barRead.Name = "barRead"
        Me.barRead.Size = New System.Drawing.Size(206, 23)
        Me.barRead.TabIndex = 0
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 474)
        Me.Controls.Add(Me.boxRead)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.boxModule)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.cboCom)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.Text = "BT-DXT 藍芽設定"
        Me.boxModule.ResumeLayout(False)
        Me.boxModule.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.boxRead.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCom As System.Windows.Forms.ComboBox
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents boxModule As System.Windows.Forms.GroupBox
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    Friend WithEvents cboPassWord1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnPassWord1 As System.Windows.Forms.Button
    Friend WithEvents btnMode As System.Windows.Forms.Button
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLADDR As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents btnSpeed As System.Windows.Forms.Button
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearAddr As System.Windows.Forms.Button
    Friend WithEvents txtAddrList As System.Windows.Forms.TextBox
    Friend WithEvents boxRead As System.Windows.Forms.GroupBox
    Friend WithEvents barRead As System.Windows.Forms.ProgressBar

End Class
