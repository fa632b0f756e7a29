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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.boxPort = New System.Windows.Forms.GroupBox
        Me.btnGetCom = New System.Windows.Forms.Button
        Me.cboStopBit = New System.Windows.Forms.ComboBox
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.cboDataBit = New System.Windows.Forms.ComboBox
        Me.cboSpeed = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboCom = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnRun = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.lblRcv = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnList = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnRST = New System.Windows.Forms.Button
        Me.btnCMDClear = New System.Windows.Forms.Button
        Me.txtRCV = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnRCVClear = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnZero = New System.Windows.Forms.Button
        Me.btnPV = New System.Windows.Forms.Button
        Me.btnSPAN = New System.Windows.Forms.Button
        Me.txtSPAN = New System.Windows.Forms.TextBox
        Me.cboCMD = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.boxPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'boxPort
        '
        Me.boxPort.Controls.Add(Me.btnGetCom)
        Me.boxPort.Controls.Add(Me.cboStopBit)
        Me.boxPort.Controls.Add(Me.cboParity)
        Me.boxPort.Controls.Add(Me.cboDataBit)
        Me.boxPort.Controls.Add(Me.cboSpeed)
        Me.boxPort.Controls.Add(Me.Label2)
        Me.boxPort.Controls.Add(Me.Label6)
        Me.boxPort.Controls.Add(Me.Label8)
        Me.boxPort.Controls.Add(Me.Label9)
        Me.boxPort.Controls.Add(Me.cboCom)
        Me.boxPort.Controls.Add(Me.Label1)
        Me.boxPort.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxPort.Location = New System.Drawing.Point(14, 232)
        Me.boxPort.Name = "boxPort"
        Me.boxPort.Size = New System.Drawing.Size(371, 157)
        Me.boxPort.TabIndex = 3
        Me.boxPort.TabStop = False
        Me.boxPort.Text = "傳輸設定"
        '
        'btnGetCom
        '
        Me.btnGetCom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetCom.Location = New System.Drawing.Point(173, 28)
        Me.btnGetCom.Name = "btnGetCom"
        Me.btnGetCom.Size = New System.Drawing.Size(30, 28)
        Me.btnGetCom.TabIndex = 10
        Me.btnGetCom.Text = "..."
        Me.btnGetCom.UseVisualStyleBackColor = True
        Me.btnGetCom.Visible = False
        '
        'cboStopBit
        '
        Me.cboStopBit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboStopBit.Enabled = False
        Me.cboStopBit.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopBit.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboStopBit.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cboStopBit.Location = New System.Drawing.Point(289, 112)
        Me.cboStopBit.Name = "cboStopBit"
        Me.cboStopBit.Size = New System.Drawing.Size(65, 27)
        Me.cboStopBit.TabIndex = 9
        '
        'cboParity
        '
        Me.cboParity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboParity.Enabled = False
        Me.cboParity.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParity.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboParity.Items.AddRange(New Object() {"None", "Even", "Odd"})
        Me.cboParity.Location = New System.Drawing.Point(97, 113)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(84, 27)
        Me.cboParity.TabIndex = 7
        '
        'cboDataBit
        '
        Me.cboDataBit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDataBit.Enabled = False
        Me.cboDataBit.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataBit.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboDataBit.Items.AddRange(New Object() {"5", "6", "7", "8"})
        Me.cboDataBit.Location = New System.Drawing.Point(289, 71)
        Me.cboDataBit.Name = "cboDataBit"
        Me.cboDataBit.Size = New System.Drawing.Size(65, 27)
        Me.cboDataBit.TabIndex = 5
        '
        'cboSpeed
        '
        Me.cboSpeed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSpeed.Enabled = False
        Me.cboSpeed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSpeed.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSpeed.Items.AddRange(New Object() {"75", "150", "300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200", "128000", "187500", "230400", "375000", "460800", "512000", "614400", "921600", "1228800", "1843200", "2457600", "3000000", "3686400", "6000000", "7372800", "12000000"})
        Me.cboSpeed.Location = New System.Drawing.Point(97, 72)
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(84, 27)
        Me.cboSpeed.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(207, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "停止位元 :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "檢查位元 :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(207, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "資料位元 :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "傳輸速率 :"
        '
        'cboCom
        '
        Me.cboCom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCom.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCom.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboCom.Location = New System.Drawing.Point(82, 29)
        Me.cboCom.Name = "cboCom"
        Me.cboCom.Size = New System.Drawing.Size(86, 27)
        Me.cboCom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "通訊埠 :"
        '
        'btnRun
        '
        Me.btnRun.BackColor = System.Drawing.SystemColors.Control
        Me.btnRun.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRun.Image = CType(resources.GetObject("btnRun.Image"), System.Drawing.Image)
        Me.btnRun.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRun.Location = New System.Drawing.Point(482, 18)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(134, 50)
        Me.btnRun.TabIndex = 0
        Me.btnRun.Text = "開啟通訊埠"
        Me.btnRun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnStop.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Image = CType(resources.GetObject("btnStop.Image"), System.Drawing.Image)
        Me.btnStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStop.Location = New System.Drawing.Point(482, 77)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(134, 50)
        Me.btnStop.TabIndex = 1
        Me.btnStop.Text = "關閉通訊埠"
        Me.btnStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'lblRcv
        '
        Me.lblRcv.BackColor = System.Drawing.Color.Black
        Me.lblRcv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRcv.Font = New System.Drawing.Font("Times New Roman", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRcv.ForeColor = System.Drawing.Color.Red
        Me.lblRcv.Location = New System.Drawing.Point(14, 16)
        Me.lblRcv.Name = "lblRcv"
        Me.lblRcv.Size = New System.Drawing.Size(448, 108)
        Me.lblRcv.TabIndex = 4
        Me.lblRcv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSend
        '
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.Location = New System.Drawing.Point(412, 137)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(64, 32)
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "傳送"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'btnList
        '
        Me.btnList.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnList.Location = New System.Drawing.Point(402, 342)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(100, 48)
        Me.btnList.TabIndex = 7
        Me.btnList.Text = "讀取設定值"
        Me.btnList.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(552, 137)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(64, 32)
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.Text = "說明"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnRST
        '
        Me.btnRST.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRST.Location = New System.Drawing.Point(516, 342)
        Me.btnRST.Name = "btnRST"
        Me.btnRST.Size = New System.Drawing.Size(100, 48)
        Me.btnRST.TabIndex = 7
        Me.btnRST.Text = "出廠設定值"
        Me.btnRST.UseVisualStyleBackColor = True
        '
        'btnCMDClear
        '
        Me.btnCMDClear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCMDClear.Location = New System.Drawing.Point(482, 137)
        Me.btnCMDClear.Name = "btnCMDClear"
        Me.btnCMDClear.Size = New System.Drawing.Size(64, 32)
        Me.btnCMDClear.TabIndex = 6
        Me.btnCMDClear.Text = "清除"
        Me.btnCMDClear.UseVisualStyleBackColor = True
        '
        'txtRCV
        '
        Me.txtRCV.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRCV.Location = New System.Drawing.Point(62, 186)
        Me.txtRCV.Name = "txtRCV"
        Me.txtRCV.Size = New System.Drawing.Size(482, 26)
        Me.txtRCV.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "命令 :"
        '
        'btnRCVClear
        '
        Me.btnRCVClear.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRCVClear.Location = New System.Drawing.Point(552, 183)
        Me.btnRCVClear.Name = "btnRCVClear"
        Me.btnRCVClear.Size = New System.Drawing.Size(64, 32)
        Me.btnRCVClear.TabIndex = 6
        Me.btnRCVClear.Text = "清除"
        Me.btnRCVClear.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "回應 :"
        '
        'btnZero
        '
        Me.btnZero.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZero.Location = New System.Drawing.Point(516, 281)
        Me.btnZero.Name = "btnZero"
        Me.btnZero.Size = New System.Drawing.Size(100, 48)
        Me.btnZero.TabIndex = 7
        Me.btnZero.Text = "零點校正"
        Me.btnZero.UseVisualStyleBackColor = True
        '
        'btnPV
        '
        Me.btnPV.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPV.Location = New System.Drawing.Point(402, 281)
        Me.btnPV.Name = "btnPV"
        Me.btnPV.Size = New System.Drawing.Size(100, 48)
        Me.btnPV.TabIndex = 7
        Me.btnPV.Text = "讀取現在值"
        Me.btnPV.UseVisualStyleBackColor = True
        '
        'btnSPAN
        '
        Me.btnSPAN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSPAN.Location = New System.Drawing.Point(526, 232)
        Me.btnSPAN.Name = "btnSPAN"
        Me.btnSPAN.Size = New System.Drawing.Size(90, 32)
        Me.btnSPAN.TabIndex = 7
        Me.btnSPAN.Text = "砝碼校正"
        Me.btnSPAN.UseVisualStyleBackColor = True
        '
        'txtSPAN
        '
        Me.txtSPAN.Font = New System.Drawing.Font("Consolas", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPAN.Location = New System.Drawing.Point(402, 233)
        Me.txtSPAN.Name = "txtSPAN"
        Me.txtSPAN.Size = New System.Drawing.Size(118, 30)
        Me.txtSPAN.TabIndex = 8
        Me.txtSPAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboCMD
        '
        Me.cboCMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCMD.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCMD.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboCMD.Items.AddRange(New Object() {"$pv?", "$unit=", "$unit?", "$zero", "$zero?", "$span=", "$span?", "$sample=", "$sample?", "$point=", "$point?", "$list?", "$reset"})
        Me.cboCMD.Location = New System.Drawing.Point(62, 140)
        Me.cboCMD.Name = "cboCMD"
        Me.cboCMD.Size = New System.Drawing.Size(342, 27)
        Me.cboCMD.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(343, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "\r\n"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 405)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboCMD)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSPAN)
        Me.Controls.Add(Me.txtRCV)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnRST)
        Me.Controls.Add(Me.btnPV)
        Me.Controls.Add(Me.btnSPAN)
        Me.Controls.Add(Me.btnZero)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.btnRCVClear)
        Me.Controls.Add(Me.btnCMDClear)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.lblRcv)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.boxPort)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.Text = "MELVEFEN-RS 荷重元"
        Me.boxPort.ResumeLayout(False)
        Me.boxPort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents boxPort As System.Windows.Forms.GroupBox
    Friend WithEvents cboStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents cboDataBit As System.Windows.Forms.ComboBox
    Friend WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboCom As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents lblRcv As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnGetCom As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnList As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnRST As System.Windows.Forms.Button
    Friend WithEvents btnCMDClear As System.Windows.Forms.Button
    Friend WithEvents txtRCV As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnRCVClear As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnZero As System.Windows.Forms.Button
    Friend WithEvents btnPV As System.Windows.Forms.Button
    Friend WithEvents btnSPAN As System.Windows.Forms.Button
    Friend WithEvents txtSPAN As System.Windows.Forms.TextBox
    Friend WithEvents cboCMD As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
