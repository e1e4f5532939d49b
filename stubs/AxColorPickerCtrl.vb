' Stand-in for the ActiveX colour picker control and its .NET wrapper, which can't be had here
' (there is no COM). It holds one colour in RGB and in CMYK, derives HSL, HEX and the Win32
' value from it, and opens a modal colour dialog of its own. Like a dialog control, it shows
' nothing on the form at run time.
Namespace ColorPickerLib
    Public Enum COLORMODE
        MODE_RGB
        MODE_CMYK
    End Enum
End Namespace

Namespace AxColorPickerLib
    ''' <summary>
    ''' Derives from Control, whereas wrappers generated for ActiveX controls derive from AxHost. So
    ''' BeginInit and EndInit below do nothing, and ContainingControl and OcxState are plain stored
    ''' properties with no effect. AxHost, by contrast, uses them to site the control and restore
    ''' its saved state.
    ''' </summary>
    Public Class AxColorPickerCtrl
        Inherits Control
        Implements ISupportInitialize

        ' R, G, B run 0-255; C, M, Y, K are percent.
        Private rgbValues As Short() = {0, 0, 0}
        Private cmykValues As Short() = {0, 0, 0, 100}
        Private colourMode As COLORMODE = COLORMODE.MODE_RGB

        Public Sub New()
            Visible = False
        End Sub

        Public Property ContainingControl As ContainerControl
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Setting the mode makes the model it names the source of the other.</summary>
        Public Property Mode As COLORMODE
            Get
                Return colourMode
            End Get
            Set(ByVal value As COLORMODE)
                colourMode = value
                If value = COLORMODE.MODE_CMYK Then
                    rgbValues = CmykToRgb(cmykValues)
                Else
                    cmykValues = RgbToCmyk(rgbValues)
                End If
            End Set
        End Property

        Public Property R_Value As Short
            Get
                Return rgbValues(0)
            End Get
            Set(ByVal value As Short)
                rgbValues(0) = value
            End Set
        End Property

        Public Property G_Value As Short
            Get
                Return rgbValues(1)
            End Get
            Set(ByVal value As Short)
                rgbValues(1) = value
            End Set
        End Property

        Public Property B_Value As Short
            Get
                Return rgbValues(2)
            End Get
            Set(ByVal value As Short)
                rgbValues(2) = value
            End Set
        End Property

        ' A percentage above 100 counts as 100.
        Public Property C_Value As Short
            Get
                Return cmykValues(0)
            End Get
            Set(ByVal value As Short)
                cmykValues(0) = Math.Min(value, 100S)
            End Set
        End Property

        Public Property M_Value As Short
            Get
                Return cmykValues(1)
            End Get
            Set(ByVal value As Short)
                cmykValues(1) = Math.Min(value, 100S)
            End Set
        End Property

        Public Property Y_Value As Short
            Get
                Return cmykValues(2)
            End Get
            Set(ByVal value As Short)
                cmykValues(2) = Math.Min(value, 100S)
            End Set
        End Property

        Public Property K_Value As Short
            Get
                Return cmykValues(3)
            End Get
            Set(ByVal value As Short)
                cmykValues(3) = Math.Min(value, 100S)
            End Set
        End Property

        Public ReadOnly Property H_Value As Short
            Get
                Return Hsl()(0)
            End Get
        End Property

        Public ReadOnly Property S_Value As Short
            Get
                Return Hsl()(1)
            End Get
        End Property

        Public ReadOnly Property L_Value As Short
            Get
                Return Hsl()(2)
            End Get
        End Property

        Public ReadOnly Property HEX As String
            Get
                Return String.Format("{0:X2}{1:X2}{2:X2}", rgbValues(0), rgbValues(1), rgbValues(2))
            End Get
        End Property

        ''' <summary>The Win32 colour, laid out as 0x00BBGGRR.</summary>
        Public ReadOnly Property RGB As Integer
            Get
                Return rgbValues(0) Or (CInt(rgbValues(1)) << 8) Or (CInt(rgbValues(2)) << 16)
            End Get
        End Property

        Public Sub ShowAtCenterRGB()
            ShowColorDialog(COLORMODE.MODE_RGB, Nothing)
        End Sub

        Public Sub ShowAtCenterCMYK()
            ShowColorDialog(COLORMODE.MODE_CMYK, Nothing)
        End Sub

        Public Sub ShowFromMouseRGB()
            ShowColorDialog(COLORMODE.MODE_RGB, MousePosition)
        End Sub

        Public Sub ShowFromMouseCMYK()
            ShowColorDialog(COLORMODE.MODE_CMYK, MousePosition)
        End Sub

        Public Sub ShowFromHandleRGB(ByVal hwnd As UInteger)
            ShowColorDialog(COLORMODE.MODE_RGB, BottomLeftOf(hwnd))
        End Sub

        Public Sub ShowFromHandleCMYK(ByVal hwnd As UInteger)
            ShowColorDialog(COLORMODE.MODE_CMYK, BottomLeftOf(hwnd))
        End Sub

        Public Sub ShowFromScreenRGB(ByVal x As Integer, ByVal y As Integer)
            ShowColorDialog(COLORMODE.MODE_RGB, New Point(x, y))
        End Sub

        Public Sub ShowFromScreenCMYK(ByVal x As Integer, ByVal y As Integer)
            ShowColorDialog(COLORMODE.MODE_CMYK, New Point(x, y))
        End Sub

        Private Shared Function BottomLeftOf(ByVal hwnd As UInteger) As Point
            Dim window As Control = Control.FromHandle(New IntPtr(CLng(hwnd)))
            Return window.PointToScreen(New Point(0, window.Height))
        End Function

        ''' <summary>
        ''' Opens the dialog in the given model with its top-left corner at the given screen point,
        ''' or centred on the screen where there is none. OK takes the dialog's values.
        ''' </summary>
        Private Sub ShowColorDialog(ByVal model As COLORMODE, ByVal location As Point?)
            Dim letters As String = If(model = COLORMODE.MODE_RGB, "RGB", "CMYK")
            Dim values As Short() = If(model = COLORMODE.MODE_RGB, rgbValues, cmykValues)
            Using dialog As New Form, swatch As New Panel, ok As New Button, cancel As New Button
                Dim boxes(values.Length - 1) As NumericUpDown
                Dim picked As Func(Of Short()) = Function() Array.ConvertAll(boxes, Function(box) CShort(box.Value))
                Dim paint As EventHandler = Sub() swatch.BackColor = ToColor(If(model = COLORMODE.MODE_RGB, picked(), CmykToRgb(picked())))
                For i As Integer = 0 To values.Length - 1
                    dialog.Controls.Add(New Label With {.Text = letters(i), .Location = New Point(8, 12 + 26 * i), .Size = New Size(16, 16)})
                    boxes(i) = New NumericUpDown With {.Name = "box_" & letters(i), .Maximum = If(model = COLORMODE.MODE_RGB, 255, 100),
                                                       .Value = values(i), .Location = New Point(28, 8 + 26 * i), .Width = 56}
                    AddHandler boxes(i).ValueChanged, paint
                    dialog.Controls.Add(boxes(i))
                Next
                swatch.Name = "panel_Swatch"
                swatch.SetBounds(96, 8, 88, 26 * values.Length - 4)
                paint(Nothing, EventArgs.Empty)
                ok.Name = "button_OK"
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(28, 8 + 26 * values.Length, 75, 23)
                cancel.Name = "button_Cancel"
                cancel.Text = "Cancel"
                cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(109, 8 + 26 * values.Length, 75, 23)
                dialog.Controls.AddRange(New Control() {swatch, ok, cancel})
                dialog.Text = "Color (" & letters & ")"
                dialog.ClientSize = New Size(192, 40 + 26 * values.Length)
                dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                dialog.MaximizeBox = False
                dialog.MinimizeBox = False
                dialog.ShowInTaskbar = False
                dialog.AcceptButton = ok
                dialog.CancelButton = cancel
                If location.HasValue Then
                    dialog.StartPosition = FormStartPosition.Manual
                    dialog.Location = location.Value
                Else
                    dialog.StartPosition = FormStartPosition.CenterScreen
                End If
                If dialog.ShowDialog() = DialogResult.OK Then
                    If model = COLORMODE.MODE_RGB Then rgbValues = picked() Else cmykValues = picked()
                    Mode = model
                End If
            End Using
        End Sub

        Private Function Hsl() As Short()
            Dim red As Double = rgbValues(0) / 255, green As Double = rgbValues(1) / 255, blue As Double = rgbValues(2) / 255
            Dim most As Double = Math.Max(red, Math.Max(green, blue)), least As Double = Math.Min(red, Math.Min(green, blue))
            Dim delta As Double = most - least, lightness As Double = (most + least) / 2
            Dim hue As Double = 0, saturation As Double = 0
            If delta > 0 Then
                saturation = delta / (1 - Math.Abs(2 * lightness - 1))
                If most = red Then
                    hue = 60 * (((green - blue) / delta + 6) Mod 6)
                ElseIf most = green Then
                    hue = 60 * ((blue - red) / delta + 2)
                Else
                    hue = 60 * ((red - green) / delta + 4)
                End If
            End If
            Return {CShort(Rounded(hue) Mod 360), Rounded(100 * saturation), Rounded(100 * lightness)}
        End Function

        Private Shared Function RgbToCmyk(ByVal rgb As Short()) As Short()
            Dim most As Double = Math.Max(rgb(0), Math.Max(rgb(1), rgb(2))) / 255
            Dim cmyk As Short() = {0, 0, 0, Rounded(100 * (1 - most))}
            If most > 0 Then
                For i As Integer = 0 To 2
                    cmyk(i) = Rounded(100 * (most - rgb(i) / 255) / most)
                Next
            End If
            Return cmyk
        End Function

        Private Shared Function CmykToRgb(ByVal cmyk As Short()) As Short()
            Dim rgb(2) As Short
            For i As Integer = 0 To 2
                rgb(i) = Rounded(255 * (1 - cmyk(i) / 100) * (1 - cmyk(3) / 100))
            Next
            Return rgb
        End Function

        Private Shared Function ToColor(ByVal rgb As Short()) As Color
            Return Color.FromArgb(rgb(0), rgb(1), rgb(2))
        End Function

        Private Shared Function Rounded(ByVal value As Double) As Short
            Return CShort(Math.Round(value, MidpointRounding.AwayFromZero))
        End Function
    End Class
End Namespace
