Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents button_Center_RGB As System.Windows.Forms.Button
    Private WithEvents button_Center_CMYK As System.Windows.Forms.Button
    Private WithEvents button_Mouse_RGB As System.Windows.Forms.Button
    Private WithEvents button_Mouse_CMYK As System.Windows.Forms.Button
    Friend WithEvents AxColorPickerCtrl1 As AxColorPickerLib.AxColorPickerCtrl
    Private WithEvents panel_Color As System.Windows.Forms.Panel
    Private WithEvents button_Exit As System.Windows.Forms.Button
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents textBox_HEX As System.Windows.Forms.TextBox
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents textBox_K As System.Windows.Forms.TextBox
    Private WithEvents textBox_Y As System.Windows.Forms.TextBox
    Private WithEvents textBox_M As System.Windows.Forms.TextBox
    Private WithEvents textBox_G As System.Windows.Forms.TextBox
    Private WithEvents textBox_R As System.Windows.Forms.TextBox
    Private WithEvents textBox_H As System.Windows.Forms.TextBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents textBox_C As System.Windows.Forms.TextBox
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents textBox_XCoord As System.Windows.Forms.TextBox
    Private WithEvents textBox_YCoord As System.Windows.Forms.TextBox
    Private WithEvents button_RGB_XY As System.Windows.Forms.Button
    Private WithEvents button_CMYK_XY As System.Windows.Forms.Button
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents button_Handle_CMYK As System.Windows.Forms.Button
    Private WithEvents textBox_S As System.Windows.Forms.TextBox
    Private WithEvents button_Handle_RGB As System.Windows.Forms.Button
    Private WithEvents textBox_L As System.Windows.Forms.TextBox
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents textBox_B As System.Windows.Forms.TextBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label11 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.button_Center_RGB = New System.Windows.Forms.Button
        Me.button_Center_CMYK = New System.Windows.Forms.Button
        Me.button_Mouse_RGB = New System.Windows.Forms.Button
        Me.button_Mouse_CMYK = New System.Windows.Forms.Button
        Me.button_Handle_RGB = New System.Windows.Forms.Button
        Me.button_Handle_CMYK = New System.Windows.Forms.Button
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.button_CMYK_XY = New System.Windows.Forms.Button
        Me.button_RGB_XY = New System.Windows.Forms.Button
        Me.textBox_YCoord = New System.Windows.Forms.TextBox
        Me.textBox_XCoord = New System.Windows.Forms.TextBox
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.textBox_L = New System.Windows.Forms.TextBox
        Me.textBox_S = New System.Windows.Forms.TextBox
        Me.textBox_H = New System.Windows.Forms.TextBox
        Me.textBox_B = New System.Windows.Forms.TextBox
        Me.textBox_G = New System.Windows.Forms.TextBox
        Me.textBox_R = New System.Windows.Forms.TextBox
        Me.label8 = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.textBox_K = New System.Windows.Forms.TextBox
        Me.textBox_Y = New System.Windows.Forms.TextBox
        Me.textBox_M = New System.Windows.Forms.TextBox
        Me.textBox_C = New System.Windows.Forms.TextBox
        Me.label12 = New System.Windows.Forms.Label
        Me.label11 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.textBox_HEX = New System.Windows.Forms.TextBox
        Me.pictureBox1 = New System.Windows.Forms.PictureBox
        Me.button_Exit = New System.Windows.Forms.Button
        Me.panel_Color = New System.Windows.Forms.Panel
        Me.AxColorPickerCtrl1 = New AxColorPickerLib.AxColorPickerCtrl
        Me.groupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.panel_Color.SuspendLayout()
        CType(Me.AxColorPickerCtrl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'button_Center_RGB
        '
        Me.button_Center_RGB.Location = New System.Drawing.Point(8, 8)
        Me.button_Center_RGB.Name = "button_Center_RGB"
        Me.button_Center_RGB.Size = New System.Drawing.Size(288, 23)
        Me.button_Center_RGB.TabIndex = 0
        Me.button_Center_RGB.Text = "Show Dialog at center of the screen, based on RGB"
        '
        'button_Center_CMYK
        '
        Me.button_Center_CMYK.Location = New System.Drawing.Point(8, 32)
        Me.button_Center_CMYK.Name = "button_Center_CMYK"
        Me.button_Center_CMYK.Size = New System.Drawing.Size(288, 23)
        Me.button_Center_CMYK.TabIndex = 1
        Me.button_Center_CMYK.Text = "Show Dialog at center of the screen, based on CMYK"
        '
        'button_Mouse_RGB
        '
        Me.button_Mouse_RGB.Location = New System.Drawing.Point(8, 64)
        Me.button_Mouse_RGB.Name = "button_Mouse_RGB"
        Me.button_Mouse_RGB.Size = New System.Drawing.Size(288, 23)
        Me.button_Mouse_RGB.TabIndex = 2
        Me.button_Mouse_RGB.Text = "Show Dialog from mouse position, based on RGB"
        '
        'button_Mouse_CMYK
        '
        Me.button_Mouse_CMYK.Location = New System.Drawing.Point(8, 88)
        Me.button_Mouse_CMYK.Name = "button_Mouse_CMYK"
        Me.button_Mouse_CMYK.Size = New System.Drawing.Size(288, 23)
        Me.button_Mouse_CMYK.TabIndex = 3
        Me.button_Mouse_CMYK.Text = "Show Dialog from mouse position, based on CMYK"
        '
        'button_Handle_RGB
        '
        Me.button_Handle_RGB.Location = New System.Drawing.Point(8, 120)
        Me.button_Handle_RGB.Name = "button_Handle_RGB"
        Me.button_Handle_RGB.Size = New System.Drawing.Size(288, 23)
        Me.button_Handle_RGB.TabIndex = 4
        Me.button_Handle_RGB.Text = "Show Dialog from Handle, based on RGB"
        '
        'button_Handle_CMYK
        '
        Me.button_Handle_CMYK.Location = New System.Drawing.Point(8, 144)
        Me.button_Handle_CMYK.Name = "button_Handle_CMYK"
        Me.button_Handle_CMYK.Size = New System.Drawing.Size(288, 23)
        Me.button_Handle_CMYK.TabIndex = 5
        Me.button_Handle_CMYK.Text = "Show Dialog from Handle, based on CMYK"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.button_CMYK_XY)
        Me.groupBox1.Controls.Add(Me.button_RGB_XY)
        Me.groupBox1.Controls.Add(Me.textBox_YCoord)
        Me.groupBox1.Controls.Add(Me.textBox_XCoord)
        Me.groupBox1.Controls.Add(Me.label2)
        Me.groupBox1.Controls.Add(Me.label1)
        Me.groupBox1.Location = New System.Drawing.Point(8, 176)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(288, 48)
        Me.groupBox1.TabIndex = 7
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Show Dialog from screen coordinates:"
        '
        'button_CMYK_XY
        '
        Me.button_CMYK_XY.Location = New System.Drawing.Point(200, 16)
        Me.button_CMYK_XY.Name = "button_CMYK_XY"
        Me.button_CMYK_XY.Size = New System.Drawing.Size(80, 23)
        Me.button_CMYK_XY.TabIndex = 11
        Me.button_CMYK_XY.Text = "Show CMYK"
        '
        'button_RGB_XY
        '
        Me.button_RGB_XY.Location = New System.Drawing.Point(112, 16)
        Me.button_RGB_XY.Name = "button_RGB_XY"
        Me.button_RGB_XY.Size = New System.Drawing.Size(80, 23)
        Me.button_RGB_XY.TabIndex = 10
        Me.button_RGB_XY.Text = "Show RGB"
        '
        'textBox_YCoord
        '
        Me.textBox_YCoord.Location = New System.Drawing.Point(72, 19)
        Me.textBox_YCoord.Name = "textBox_YCoord"
        Me.textBox_YCoord.Size = New System.Drawing.Size(32, 20)
        Me.textBox_YCoord.TabIndex = 9
        Me.textBox_YCoord.Text = "100"
        '
        'textBox_XCoord
        '
        Me.textBox_XCoord.Location = New System.Drawing.Point(24, 19)
        Me.textBox_XCoord.Name = "textBox_XCoord"
        Me.textBox_XCoord.Size = New System.Drawing.Size(32, 20)
        Me.textBox_XCoord.TabIndex = 8
        Me.textBox_XCoord.Text = "100"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(56, 23)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(16, 16)
        Me.label2.TabIndex = 7
        Me.label2.Text = "Y:"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 23)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(16, 16)
        Me.label1.TabIndex = 6
        Me.label1.Text = "X:"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.textBox_L)
        Me.groupBox2.Controls.Add(Me.textBox_S)
        Me.groupBox2.Controls.Add(Me.textBox_H)
        Me.groupBox2.Controls.Add(Me.textBox_B)
        Me.groupBox2.Controls.Add(Me.textBox_G)
        Me.groupBox2.Controls.Add(Me.textBox_R)
        Me.groupBox2.Controls.Add(Me.label8)
        Me.groupBox2.Controls.Add(Me.label7)
        Me.groupBox2.Controls.Add(Me.label6)
        Me.groupBox2.Controls.Add(Me.label5)
        Me.groupBox2.Controls.Add(Me.label4)
        Me.groupBox2.Controls.Add(Me.label3)
        Me.groupBox2.Location = New System.Drawing.Point(304, 8)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(120, 96)
        Me.groupBox2.TabIndex = 8
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "RGB"
        '
        'textBox_L
        '
        Me.textBox_L.Location = New System.Drawing.Point(80, 64)
        Me.textBox_L.Name = "textBox_L"
        Me.textBox_L.Size = New System.Drawing.Size(32, 20)
        Me.textBox_L.TabIndex = 11
        Me.textBox_L.Text = "0"
        '
        'textBox_S
        '
        Me.textBox_S.Location = New System.Drawing.Point(80, 40)
        Me.textBox_S.Name = "textBox_S"
        Me.textBox_S.Size = New System.Drawing.Size(32, 20)
        Me.textBox_S.TabIndex = 10
        Me.textBox_S.Text = "0"
        '
        'textBox_H
        '
        Me.textBox_H.Location = New System.Drawing.Point(80, 16)
        Me.textBox_H.Name = "textBox_H"
        Me.textBox_H.Size = New System.Drawing.Size(32, 20)
        Me.textBox_H.TabIndex = 9
        Me.textBox_H.Text = "0"
        '
        'textBox_B
        '
        Me.textBox_B.Location = New System.Drawing.Point(24, 64)
        Me.textBox_B.Name = "textBox_B"
        Me.textBox_B.Size = New System.Drawing.Size(32, 20)
        Me.textBox_B.TabIndex = 8
        Me.textBox_B.Text = "0"
        '
        'textBox_G
        '
        Me.textBox_G.Location = New System.Drawing.Point(24, 40)
        Me.textBox_G.Name = "textBox_G"
        Me.textBox_G.Size = New System.Drawing.Size(32, 20)
        Me.textBox_G.TabIndex = 7
        Me.textBox_G.Text = "0"
        '
        'textBox_R
        '
        Me.textBox_R.Location = New System.Drawing.Point(24, 16)
        Me.textBox_R.Name = "textBox_R"
        Me.textBox_R.Size = New System.Drawing.Size(32, 20)
        Me.textBox_R.TabIndex = 6
        Me.textBox_R.Text = "0"
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(64, 68)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(16, 16)
        Me.label8.TabIndex = 5
        Me.label8.Text = "L"
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(64, 20)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(16, 16)
        Me.label7.TabIndex = 4
        Me.label7.Text = "H"
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(64, 44)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(16, 16)
        Me.label6.TabIndex = 3
        Me.label6.Text = "S"
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(8, 68)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(16, 16)
        Me.label5.TabIndex = 2
        Me.label5.Text = "B"
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(8, 44)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(16, 16)
        Me.label4.TabIndex = 1
        Me.label4.Text = "G"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(8, 20)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(16, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "R"
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.textBox_K)
        Me.groupBox3.Controls.Add(Me.textBox_Y)
        Me.groupBox3.Controls.Add(Me.textBox_M)
        Me.groupBox3.Controls.Add(Me.textBox_C)
        Me.groupBox3.Controls.Add(Me.label12)
        Me.groupBox3.Controls.Add(Me.label11)
        Me.groupBox3.Controls.Add(Me.label10)
        Me.groupBox3.Controls.Add(Me.label9)
        Me.groupBox3.Location = New System.Drawing.Point(304, 112)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(120, 120)
        Me.groupBox3.TabIndex = 9
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "CMYK"
        '
        'textBox_K
        '
        Me.textBox_K.Location = New System.Drawing.Point(48, 88)
        Me.textBox_K.Name = "textBox_K"
        Me.textBox_K.Size = New System.Drawing.Size(32, 20)
        Me.textBox_K.TabIndex = 10
        Me.textBox_K.Text = "100"
        '
        'textBox_Y
        '
        Me.textBox_Y.Location = New System.Drawing.Point(48, 64)
        Me.textBox_Y.Name = "textBox_Y"
        Me.textBox_Y.Size = New System.Drawing.Size(32, 20)
        Me.textBox_Y.TabIndex = 9
        Me.textBox_Y.Text = "0"
        '
        'textBox_M
        '
        Me.textBox_M.Location = New System.Drawing.Point(48, 40)
        Me.textBox_M.Name = "textBox_M"
        Me.textBox_M.Size = New System.Drawing.Size(32, 20)
        Me.textBox_M.TabIndex = 8
        Me.textBox_M.Text = "0"
        '
        'textBox_C
        '
        Me.textBox_C.Location = New System.Drawing.Point(48, 16)
        Me.textBox_C.Name = "textBox_C"
        Me.textBox_C.Size = New System.Drawing.Size(32, 20)
        Me.textBox_C.TabIndex = 7
        Me.textBox_C.Text = "0"
        '
        'label12
        '
        Me.label12.Location = New System.Drawing.Point(32, 92)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(16, 16)
        Me.label12.TabIndex = 4
        Me.label12.Text = "K"
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(32, 68)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(16, 16)
        Me.label11.TabIndex = 3
        Me.label11.Text = "Y"
        '
        'label10
        '
        Me.label10.Location = New System.Drawing.Point(32, 44)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(16, 16)
        Me.label10.TabIndex = 2
        Me.label10.Text = "M"
        '
        'label9
        '
        Me.label9.Location = New System.Drawing.Point(32, 20)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(16, 16)
        Me.label9.TabIndex = 1
        Me.label9.Text = "C"
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.textBox_HEX)
        Me.groupBox4.Location = New System.Drawing.Point(304, 240)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(120, 48)
        Me.groupBox4.TabIndex = 10
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "HEX"
        '
        'textBox_HEX
        '
        Me.textBox_HEX.Location = New System.Drawing.Point(32, 16)
        Me.textBox_HEX.Name = "textBox_HEX"
        Me.textBox_HEX.Size = New System.Drawing.Size(52, 20)
        Me.textBox_HEX.TabIndex = 11
        Me.textBox_HEX.Text = "000000"
        '
        'pictureBox1
        '
        Me.pictureBox1.BackgroundImage = CType(resources.GetObject("pictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(8, 240)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(176, 48)
        Me.pictureBox1.TabIndex = 11
        Me.pictureBox1.TabStop = False
        '
        'button_Exit
        '
        Me.button_Exit.Location = New System.Drawing.Point(216, 264)
        Me.button_Exit.Name = "button_Exit"
        Me.button_Exit.TabIndex = 12
        Me.button_Exit.Text = "Exit"
        '
        'panel_Color
        '
        Me.panel_Color.BackColor = System.Drawing.Color.Black
        Me.panel_Color.Controls.Add(Me.AxColorPickerCtrl1)
        Me.panel_Color.Location = New System.Drawing.Point(432, 8)
        Me.panel_Color.Name = "panel_Color"
        Me.panel_Color.Size = New System.Drawing.Size(88, 280)
        Me.panel_Color.TabIndex = 13
        '
        'AxColorPickerCtrl1
        '
        Me.AxColorPickerCtrl1.ContainingControl = Me
        Me.AxColorPickerCtrl1.Enabled = True
        Me.AxColorPickerCtrl1.Location = New System.Drawing.Point(8, 48)
        Me.AxColorPickerCtrl1.Name = "AxColorPickerCtrl1"
        Me.AxColorPickerCtrl1.OcxState = CType(resources.GetObject("AxColorPickerCtrl1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxColorPickerCtrl1.Size = New System.Drawing.Size(192, 192)
        Me.AxColorPickerCtrl1.TabIndex = 14
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(528, 294)
        Me.Controls.Add(Me.panel_Color)
        Me.Controls.Add(Me.button_Exit)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.button_Handle_CMYK)
        Me.Controls.Add(Me.button_Handle_RGB)
        Me.Controls.Add(Me.button_Mouse_CMYK)
        Me.Controls.Add(Me.button_Mouse_RGB)
        Me.Controls.Add(Me.button_Center_CMYK)
        Me.Controls.Add(Me.button_Center_RGB)
        Me.Name = "Form1"
        Me.Text = "Color Picker ActiveX Control Demo"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox4.ResumeLayout(False)
        Me.panel_Color.ResumeLayout(False)
        CType(Me.AxColorPickerCtrl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
