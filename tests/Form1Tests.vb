''' <summary>
''' Each job of the calculator, used through Form1 under a real X display (Xvfb in CI).
''' </summary>
Public Class Form1Tests
    <Fact>
    Public Sub StartOpensTheBorderlessCalculatorAndXEndsTheProgram()
        ' Runs the assembly's entry point on its own thread with an empty argument array, so the
        ' program's own message loop starts as it would at launch. The test then polls for Form1
        ' up to 100 times at 100 ms apart, about ten seconds, before asserting that it exists.
        Dim program As New Threading.Thread(Sub() GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}}))
        program.Start()
        Dim form As Form1 = Nothing
        For i = 1 To 100
            form = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
            If form IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next

        Assert.NotNull(form)
        Assert.Equal("Boeing 737 V-speed calculator v1.0", form.Controls("Label3").Text)
        Assert.Equal(FormBorderStyle.None, form.FormBorderStyle)
        ' The click must go through form.Invoke because the form belongs to the program thread.
        ' The test then waits up to ten seconds for that thread to end and checks that the form
        ' was disposed.
        form.Invoke(Sub() Raise(form.Controls("Label1"), "OnClick", EventArgs.Empty))
        Assert.True(program.Join(10000))
        Assert.True(form.IsDisposed)
    End Sub

    ''' <summary>
    ''' Each row gives a weight in tons, a flap setting, and the expected V1, VR and V2 texts. The
    ''' rows span flaps 1 to 25 and weights from 0 to 70.
    ''' </summary>
    <Theory>
    <InlineData("70", "1", "147", "147", "150")>
    <InlineData("68", "1", "143", "143", "147")>
    <InlineData("60", "5", "129", "130", "135")>
    <InlineData("64", "10", "128", "128", "133")>
    <InlineData("50", "15", "111", "111", "118")>
    <InlineData("0", "25", "93", "94", "103")>
    Public Sub CalculateFillsTheSpeedsOfTheWeightsBand(weight As String, flaps As String, v1 As String, vr As String, v2 As String)
        ' Open shows a fresh form each time and Using disposes it, so no values carry from one row
        ' to the next.
        Using form = Open()
            form.Controls("TextBox1").Text = weight
            form.Controls("ComboBox1").Text = flaps
            CType(form.Controls("Button1"), Button).PerformClick()
            Assert.Equal({v1, vr, v2}, Speeds(form))
        End Using
    End Sub

    ''' <summary>
    ''' The rows cover an empty weight, a weight over 79, flap text that is not a setting or is
    ''' empty, and weights too heavy for flaps 10, 15 and 25. Each row must show its message and
    ''' leave all three speed boxes empty.
    ''' </summary>
    <Theory>
    <InlineData("", "1", "You must enter your Takeoff weight!")>
    <InlineData("80", "1", "The weight you entered exceeds the 737-700/800's MTOW (79 Tons)")>
    <InlineData("50", "flaps", "You must select a takeoff flap setting!")>
    <InlineData("50", "", "You must select a takeoff flap setting!")>
    <InlineData("65", "10", "You must select a lower flap setting for this weight")>
    <InlineData("61", "15", "You must select a lower flap setting for this weight")>
    <InlineData("57", "25", "You must select a lower flap setting for this weight")>
    Public Sub CalculateRefusesWhatItCannotLookUp(weight As String, flaps As String, expected As String)
        Using form = Open()
            form.Controls("TextBox1").Text = weight
            form.Controls("ComboBox1").Text = flaps
            Assert.Equal(expected, CalculateWithMessage(form))
            Assert.Equal({"", "", ""}, Speeds(form))
        End Using
    End Sub

    <Fact>
    Public Sub WeightBoxTakesDigitsAndBackspaceOnly()
        Using form = Open()
            Dim box = form.Controls("TextBox1")
            ' Keys go straight to WndProc as WM_CHAR (0x102) messages so that the box's own key
            ' filtering runs. The 7 is kept, the a is dropped, the 0 is kept, backspace removes
            ' that 0, and the last 0 gives "70".
            For Each key In "7a0" & ChrW(8) & "0"
                Dim keyMessage = Message.Create(box.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)
                GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {keyMessage})
            Next
            Assert.Equal("70", box.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("Button2", "129")>
    <InlineData("Button3", "130")>
    <InlineData("Button4", "135")>
    Public Sub CopyPutsItsSpeedOnTheClipboard(button As String, speed As String)
        ' The first click comes before any calculation, so copying from empty speed boxes must not
        ' throw. After calculating 60 tons at flaps 5, the same button copies its one speed, which
        ' matches the third row of the calculation test.
        Using form = Open()
            CType(form.Controls(button), Button).PerformClick()
            form.Controls("TextBox1").Text = "60"
            form.Controls("ComboBox1").Text = "5"
            CType(form.Controls("Button1"), Button).PerformClick()
            CType(form.Controls(button), Button).PerformClick()
            Assert.Equal(speed, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CloseAndMinimizeLabelsShowTheHandAndMinimize()
        Using form = Open()
            ' The cursor is read from the form, not the label, so the labels' enter and leave
            ' handlers must set the form's cursor.
            For Each label In {"Label1", "Label2"}
                Raise(form.Controls(label), "OnMouseEnter", EventArgs.Empty)
                Assert.Equal(Cursors.Hand, form.Cursor)
                Raise(form.Controls(label), "OnMouseLeave", EventArgs.Empty)
                Assert.Equal(Cursors.Arrow, form.Cursor)
            Next
            Raise(form.Controls("Label2"), "OnClick", EventArgs.Empty)
            ' Minimizing is left to the message loop, which is pumped for about a second before
            ' the window state is checked.
            For i = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Next
            Assert.Equal(FormWindowState.Minimized, form.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub LeftButtonDragsTheFormAndRightButtonDoesNot()
        ' Drag presses at (10, 10) and releases at (40, 30), so a left drag moves the form by (30,
        ' 20), from (100, 100) to (130, 120). A move with no button held and a right-button drag
        ' both leave it there.
        Using form = Open()
            form.Location = New Point(100, 100)
            Drag(form, MouseButtons.Left)
            Assert.Equal(New Point(130, 120), form.Location)
            Raise(form, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 50, 50, 0))
            Assert.Equal(New Point(130, 120), form.Location)
            Drag(form, MouseButtons.Right)
            Assert.Equal(New Point(130, 120), form.Location)
        End Using
    End Sub

    ''' <summary>
    ''' Showing the form and pumping messages once creates its handle and child controls before a
    ''' test touches them.
    ''' </summary>
    Private Shared Function Open() As Form1
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' The order is V1, VR, V2, read from TextBox2 to TextBox4, which matches the InlineData
    ''' columns.
    ''' </summary>
    Private Shared Function Speeds(form As Form1) As String()
        Return {form.Controls("TextBox2").Text, form.Controls("TextBox3").Text, form.Controls("TextBox4").Text}
    End Function

    ' Calls a control's protected On... method, as the control does when Windows Forms hands it the event.
    Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {e})
    End Sub

    ' Presses the button at (10, 10) of the form, moves the mouse to (40, 30) and releases it there.
    Private Shared Sub Drag(form As Form1, button As MouseButtons)
        Raise(form, "OnMouseDown", New MouseEventArgs(button, 1, 10, 10, 0))
        Raise(form, "OnMouseMove", New MouseEventArgs(button, 0, 40, 30, 0))
        Raise(form, "OnMouseUp", New MouseEventArgs(button, 1, 40, 30, 0))
    End Sub

    ' Presses Calculate, closes the message box that it opens and hands back that box's text.
    Private Shared Function CalculateWithMessage(form As Form1) As String
        Dim message As String = Nothing
        ' The modal message box blocks PerformClick. A Windows Forms timer still ticks inside the
        ' box's message loop, so it finds the open form that is not Form1, reads its private
        ' msgbox_text field and closes it, which lets PerformClick return.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                    If box Is Nothing Then Return
                    message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                    box.Close()
                End Sub
            timer.Start()
            CType(form.Controls("Button1"), Button).PerformClick()
        End Using
        ' If Calculate opened no box, Nothing comes back, and the comparison with the expected
        ' text fails.
        Return message
    End Function
End Class
