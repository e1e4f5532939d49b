' Drives an ActiveX color picker from a form. Each button handler copies either the RGB or the
' CMYK text boxes into AxColorPickerCtrl1 and sets its mode. It then asks the control to show
' itself at the center, near the mouse, beside a button or at typed screen coordinates, and
' finally refreshes every text box and the swatch panel from the control. Every handler keeps that
' order (set, show, update), so the picker starts from the typed color and the form ends showing
' what the control holds once the Show call returns.
Imports ColorPickerLib
Imports System.Windows.Forms.Form

Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Windows Forms and the ActiveX picker need a single-threaded apartment, so the entry point is
    ''' marked STAThread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    ''' <summary>
    ''' Convert.ToByte accepts only whole numbers from 0 to 255, so text such as 300 or "abc" throws
    ''' before the mode is set; Mode is assigned last, after all three channels.
    ''' </summary>
    Private Sub SetRGBColor()
        AxColorPickerCtrl1.R_Value = Convert.ToByte(Me.textBox_R.Text)
        AxColorPickerCtrl1.G_Value = Convert.ToByte(Me.textBox_G.Text)
        AxColorPickerCtrl1.B_Value = Convert.ToByte(Me.textBox_B.Text)
        AxColorPickerCtrl1.Mode = ColorPickerLib.COLORMODE.MODE_RGB
    End Sub

    ''' <summary>
    ''' Works like SetRGBColor but for four CMYK channels, each also limited to a byte.
    ''' </summary>
    Private Sub SetCMYKColor()
        AxColorPickerCtrl1.C_Value = Convert.ToByte(Me.textBox_C.Text)
        AxColorPickerCtrl1.M_Value = Convert.ToByte(Me.textBox_M.Text)
        AxColorPickerCtrl1.Y_Value = Convert.ToByte(Me.textBox_Y.Text)
        AxColorPickerCtrl1.K_Value = Convert.ToByte(Me.textBox_K.Text)
        AxColorPickerCtrl1.Mode = ColorPickerLib.COLORMODE.MODE_CMYK
    End Sub

    ''' <summary>
    ''' Reads back RGB, HSL, CMYK and hex, so every box reflects the control's current state
    ''' whichever input path was used.
    ''' </summary>
    Private Sub UpdateControls()
        Me.textBox_R.Text = AxColorPickerCtrl1.R_Value.ToString
        Me.textBox_G.Text = AxColorPickerCtrl1.G_Value.ToString
        Me.textBox_B.Text = AxColorPickerCtrl1.B_Value.ToString

        Me.textBox_H.Text = AxColorPickerCtrl1.H_Value.ToString
        Me.textBox_S.Text = AxColorPickerCtrl1.S_Value.ToString
        Me.textBox_L.Text = AxColorPickerCtrl1.L_Value.ToString

        Me.textBox_C.Text = AxColorPickerCtrl1.C_Value.ToString
        Me.textBox_M.Text = AxColorPickerCtrl1.M_Value.ToString
        Me.textBox_Y.Text = AxColorPickerCtrl1.Y_Value.ToString
        Me.textBox_K.Text = AxColorPickerCtrl1.K_Value.ToString

        Me.textBox_HEX.Text = AxColorPickerCtrl1.HEX
        ' RGB is read as a Win32 COLORREF laid out as 0x00BBGGRR, so pure red arrives as 255
        ' (0x0000FF) and FromWin32 turns it into red.
        Me.panel_Color.BackColor = ColorTranslator.FromWin32(AxColorPickerCtrl1.RGB)
    End Sub

    Private Sub button_Center_RGB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Center_RGB.Click
        SetRGBColor()
        AxColorPickerCtrl1.ShowAtCenterRGB()
        UpdateControls()
    End Sub

    Private Sub button_Center_CMYK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Center_CMYK.Click
        SetCMYKColor()
        AxColorPickerCtrl1.ShowAtCenterCMYK()
        UpdateControls()
    End Sub

    Private Sub button_Mouse_RGB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Mouse_RGB.Click
        SetRGBColor()
        AxColorPickerCtrl1.ShowFromMouseRGB()
        UpdateControls()
    End Sub

    Private Sub button_Mouse_CMYK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Mouse_CMYK.Click
        SetCMYKColor()
        AxColorPickerCtrl1.ShowFromMouseCMYK()
        UpdateControls()
    End Sub

    Private Sub button_Handle_RGB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Handle_RGB.Click
        ' The button's own window handle is passed as an unsigned 32-bit value so the picker is
        ' placed relative to that button.
        Dim handle As Integer = Me.button_Handle_RGB.Handle.ToInt32
        SetRGBColor()
        AxColorPickerCtrl1.ShowFromHandleRGB(Convert.ToUInt32(handle))
        UpdateControls()
    End Sub

    Private Sub button_Handle_CMYK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Handle_CMYK.Click
        Dim handle As Integer = Me.button_Handle_CMYK.Handle.ToInt32
        SetCMYKColor()
        AxColorPickerCtrl1.ShowFromHandleCMYK(Convert.ToUInt32(handle))
        UpdateControls()
    End Sub

    Private Sub button_RGB_XY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_RGB_XY.Click
        SetRGBColor()
        ' The coordinates are parsed after the color is applied, so a bad coordinate throws when
        ' the control already holds the new color.
        Dim x As Integer = Convert.ToInt32(Me.textBox_XCoord.Text)
        Dim y As Integer = Convert.ToInt32(Me.textBox_YCoord.Text)
        AxColorPickerCtrl1.ShowFromScreenRGB(x, y)
        UpdateControls()
    End Sub

    Private Sub button_CMYK_XY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_CMYK_XY.Click
        SetCMYKColor()
        Dim x As Integer = Convert.ToInt32(Me.textBox_XCoord.Text)
        Dim y As Integer = Convert.ToInt32(Me.textBox_YCoord.Text)
        AxColorPickerCtrl1.ShowFromScreenCMYK(x, y)
        UpdateControls()
    End Sub

    Private Sub button_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button_Exit.Click
        Application.Exit()
    End Sub
End Class
