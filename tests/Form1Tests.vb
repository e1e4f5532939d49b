' Drives Form1 as the program runs it, finding its controls by name and answering the colour
' dialog when it opens.
Public Class Form1Tests

    ''' <summary>
    ''' Order in which Fields reads the text boxes, so each expected string below lists R G B, then
    ''' H S L, then C M Y K, then the hex value.
    ''' </summary>
    Private Shared ReadOnly FieldNames As String() = {"R", "G", "B", "H", "S", "L", "C", "M", "Y", "K", "HEX"}

    ' What the test saw of the dialog that a click opened.
    Private Class Seen
        ''' <summary>
        ''' Filled in by Answer's timer while the dialog is open, so read it only after the click
        ''' that opened the dialog has returned; Boxes stays Nothing if no dialog was seen.
        ''' </summary>
        Public Bounds As Rectangle
        Public Boxes As String
    End Class

    ''' <summary>
    ''' Searches all descendants by name and takes the first match; a name that is not found fails
    ''' with an index error rather than giving Nothing.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Type(ByVal form As Form, ByVal values As String)
        ' Takes space-separated name=value pairs, e.g. "R=255 G=0" writes 255 to textBox_R and 0
        ' to textBox_G.
        For Each pair As String In values.Split(" "c)
            Dim parts As String() = pair.Split("="c)
            Find(Of TextBox)(form, "textBox_" & parts(0)).Text = parts(1)
        Next
    End Sub

    Private Shared Function Fields(ByVal form As Form) As String
        Return String.Join(" ", FieldNames.Select(Function(name) Find(Of TextBox)(form, "textBox_" & name).Text))
    End Function

    Private Shared Function Swatch(ByVal form As Form) As String
        ' ColorTranslator.ToHtml gives a name such as Black for a named colour and #RRGGBB
        ' otherwise, which is why expected values mix both forms.
        Return ColorTranslator.ToHtml(Find(Of Panel)(form, "panel_Color").BackColor)
    End Function

    ' Runs Form1 as Main does, on a thread of its own, and does the steps once it is shown.
    Private Shared Sub RunForm(ByVal steps As Action(Of Form1))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(
            Sub()
                Dim form As New Form1
                ' Exceptions from the form's own event handlers, outside steps, go to
                ' Application.ThreadException rather than ending Application.Run, so they are
                ' captured as well.
                AddHandler Application.ThreadException, Sub(sender, e) failure = ExceptionDispatchInfo.Capture(e.Exception)
                AddHandler form.Shown,
                    Sub()
                        Try
                            ' Running from Shown means the form and its controls already have
                            ' handles; closing afterwards ends Application.Run and lets the thread
                            ' finish.
                            steps(form)
                        Catch ex As Exception
                            failure = ExceptionDispatchInfo.Capture(ex)
                        End Try
                        ' Exit may already have closed and disposed the form, as in the first
                        ' test.
                        If Not form.IsDisposed Then form.Close()
                    End Sub
                Application.Run(form)
            End Sub)
        ' Windows Forms and its modal dialogs need a single-threaded apartment.
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(60000), "the form did not close")
        ' Rethrowing through ExceptionDispatchInfo keeps the original stack trace on the test
        ' thread.
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' Answers the dialog that the next click opens: notes where it is and what its boxes hold,
    ' sets one box, and presses the named button.
    Private Shared Function Answer(ByVal form As Form, ByVal box As String, ByVal value As Integer, ByVal button As String) As Seen
        Dim seen As New Seen
        ' Must be started before the click, because PerformClick blocks inside ShowDialog until
        ' the dialog closes; the dialog's modal loop still pumps these ticks on the form's thread.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' Until the dialog appears, the tick returns and tries again 50 ms later.
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open IsNot form AndAlso open.Visible)
                If dialog Is Nothing Then Return
                ' Disposed first so that no later tick answers the same dialog again.
                timer.Dispose()
                seen.Bounds = dialog.Bounds
                ' Boxes appear in the order the dialog added them, e.g. box_R=255 box_G=0 box_B=0.
                seen.Boxes = String.Join(" ", dialog.Controls.OfType(Of NumericUpDown)().Select(Function(b) b.Name & "=" & b.Value))
                Find(Of NumericUpDown)(dialog, box).Value = value
                Find(Of Button)(dialog, button).PerformClick()
            End Sub
        timer.Start()
        Return seen
    End Function

    <Fact>
    Public Sub OpensWithDefaultFieldsAndExitCloses()
        RunForm(Sub(form)
                    ' Matches the stub's starting colour: RGB 0 0 0 gives HSL 0 0 0 because delta
                    ' is 0, and CMYK starts at 0 0 0 100.
                    Assert.Equal("0 0 0 0 0 0 0 0 0 100 000000", Fields(form))
                    Assert.Equal("Black", Swatch(form))
                    Assert.Equal(New Size(176, 48), Find(Of PictureBox)(form, "pictureBox1").BackgroundImage.Size)
                    Find(Of Button)(form, "button_Exit").PerformClick()
                    Assert.False(form.Visible)
                End Sub)
    End Sub

    <Theory>
    <InlineData("button_Center_RGB")>
    <InlineData("button_Mouse_RGB")>
    <InlineData("button_Handle_RGB")>
    <InlineData("button_RGB_XY")>
    <InlineData("button_Center_CMYK")>
    <InlineData("button_Mouse_CMYK")>
    <InlineData("button_Handle_CMYK")>
    <InlineData("button_CMYK_XY")>
    Public Sub EachButtonOpensTheDialogAtItsPlaceInItsModelAndShowsThePickedColour(ByVal buttonName As String)
        RunForm(Sub(form)
                    Dim button As Button = Find(Of Button)(form, buttonName)
                    Dim rgb As Boolean = buttonName.Contains("RGB")
                    Type(form, If(rgb, "R=255 G=0 B=0", "C=20 M=40 Y=60 K=50") & " XCoord=40 YCoord=60")
                    Dim expected As Point = New Point(40, 60)
                    ' Mouse buttons expect the cursor position, read before the click; Handle
                    ' buttons expect the button's bottom-left corner in screen coordinates, as the
                    ' stub's BottomLeftOf computes.
                    If buttonName.Contains("Mouse") Then expected = Control.MousePosition
                    If buttonName.Contains("Handle") Then expected = button.PointToScreen(New Point(0, button.Height))
                    Dim seen As Seen = Answer(form, If(rgb, "box_G", "box_K"), If(rgb, 128, 10), "button_OK")
                    button.PerformClick()

                    If buttonName.Contains("Center") Then
                        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                        ' Centring is checked by comparing the dialog's centre with the centre of
                        ' the primary screen's working area, using integer halves on both sides.
                        Assert.Equal(area.Left + area.Width \ 2, seen.Bounds.Left + seen.Bounds.Width \ 2)
                        Assert.Equal(area.Top + area.Height \ 2, seen.Bounds.Top + seen.Bounds.Height \ 2)
                    Else
                        Assert.Equal(expected, seen.Bounds.Location)
                    End If
                    If rgb Then
                        Assert.Equal("box_R=255 box_G=0 box_B=0", seen.Boxes)
                        ' RGB 255 128 0 has max 1 and min 0, giving L 50 and S 100; hue is 60 ×
                        ' 128/255 ≈ 30.1, so 30. CMYK has K 0, M = 100 × (1 − 128/255) ≈ 49.8, so
                        ' 50, and Y 100.
                        Assert.Equal("255 128 0 30 100 50 0 50 100 0 FF8000", Fields(form))
                        Assert.Equal("#FF8000", Swatch(form))
                    Else
                        Assert.Equal("box_C=20 box_M=40 box_Y=60 box_K=50", seen.Boxes)
                        ' CMYK 20 40 60 10 gives R = 255 × 0.8 × 0.9 = 183.6 → 184, G = 137.7 →
                        ' 138 and B = 91.8 → 92 (hex B8 8A 5C); the CMYK fields keep the dialog's
                        ' values because CMYK is the source.
                        Assert.Equal("184 138 92 30 39 54 20 40 60 10 B88A5C", Fields(form))
                        Assert.Equal("#B88A5C", Swatch(form))
                    End If
                End Sub)
    End Sub

    ''' <summary>
    ''' In the CMYK row K=200 is expected back as 100, as the stub's K_Value setter caps percentages
    ''' at 100, and CMYK 0 0 0 100 converts to black.
    ''' </summary>
    <Theory>
    <InlineData("button_Center_RGB", "R=0 G=0 B=255", "0 0 255 240 100 50 100 100 0 0 0000FF", "Blue")>
    <InlineData("button_Center_CMYK", "C=0 M=0 Y=0 K=200", "0 0 0 0 0 0 0 0 0 100 000000", "Black")>
    Public Sub CancelKeepsTheTypedColour(ByVal buttonName As String, ByVal typed As String, ByVal shown As String, ByVal colour As String)
        RunForm(Sub(form)
                    Type(form, typed)
                    Answer(form, If(buttonName.Contains("RGB"), "box_G", "box_K"), 50, "button_Cancel")
                    Find(Of Button)(form, buttonName).PerformClick()
                    Assert.Equal(shown, Fields(form))
                    Assert.Equal(colour, Swatch(form))
                End Sub)
    End Sub

    <Fact>
    Public Sub NonNumericColourBoxThrowsBeforeAnyDialogOpens()
        RunForm(Sub(form)
                    Type(form, "G=x")
                    Dim seen As Seen = Answer(form, "box_G", 0, "button_OK")
                    ' Parsing "x" fails inside the click handler before any dialog opens, and
                    ' PerformClick raises Click synchronously, so the exception comes straight out
                    ' of it; the timer never finds a dialog, leaving Boxes Nothing.
                    Assert.Throws(Of FormatException)(Sub() Find(Of Button)(form, "button_Center_RGB").PerformClick())
                    Assert.Null(seen.Boxes)
                End Sub)
    End Sub
End Class
