''' <summary>
''' Turns a whole-ton takeoff weight and a chosen flap setting into three speed figures, read from
''' fixed weight bands, and lets the user copy each figure to the clipboard. Two labels act as close
''' and minimize controls. The form's own surface is dragged with the mouse through three handlers
''' that share a drag flag and the grab point. Button1 checks the weight text, then the flap text,
''' then writes one band's row into TextBox2, TextBox3 and TextBox4, which Button2 to Button4 read
''' back.
''' </summary>
Public Class Form1
    Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label1.MouseEnter
        ' Both labels show a hand cursor while hovered so they read as clickable, and each
        ' MouseLeave handler puts the arrow back.
        Cursor = Cursors.Hand
    End Sub
    Private Sub Label1_MouseLeave(sender As Object, e As EventArgs) Handles Label1.MouseLeave
        Cursor = Cursors.Arrow
    End Sub
    Private Sub Label2_MouseEnter(sender As Object, e As EventArgs) Handles Label2.MouseEnter
        Cursor = Cursors.Hand
    End Sub
    Private Sub Label2_MouseLeave(sender As Object, e As EventArgs) Handles Label2.MouseLeave
        Cursor = Cursors.Arrow
    End Sub
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        ' Minimizing keeps the form and its shown results, unlike Label1, which closes it.
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Set only while the left button is held after a press on the form's own surface. Presses on
    ''' child controls raise those controls' events, not the form's, so they never start a drag.
    ''' </summary>
    Dim IsDraggingForm As Boolean
    ''' <summary>
    ''' The cursor position in client coordinates at the moment of the press, that is, the grab
    ''' point inside the form.
    ''' </summary>
    Dim MousePos As Point
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            IsDraggingForm = True
            ' Storing the grab point lets MouseMove measure offsets from where the button went
            ' down, not from the form's corner.
            MousePos = e.Location
        End If
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            ' Clearing the flag ends the drag, so later moves without a press leave the form where
            ' it is.
            IsDraggingForm = False
        End If
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If IsDraggingForm Then
            ' The cursor's offset from the grab point is added to the form's location. For
            ' example, with a grab at (100,20) and the mouse now at client (110,25), the form
            ' shifts by (10,5). That shift puts the grab point back under the cursor, so the next
            ' move is measured from the same spot.
            Me.Location = Me.Location + (e.Location - MousePos)
        End If
    End Sub
    ''' <summary>
    ''' Only digits can be typed into TextBox1, and Calculate refuses pasted text that is not all
    ''' digits, so the weight is always a whole number of tons with no sign or decimal point.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Marking the key handled swallows every non-digit character, and that includes control
        ' characters such as backspace.
        If Char.IsDigit(e.KeyChar) = False Then e.Handled = True

        ' Backspace is let back through after the blanket rule above so the user can still delete.
        ' The two checks must stay in this order for that to work.
        If e.KeyChar = ControlChars.Back Then
            e.Handled = False
        End If
    End Sub

    'Well, just follow me and you'll understand. I won't offer an explaination!
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Speeds from an earlier calculation must not stay beside a weight that is refused.
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        ' Order matters here: the empty or non-digit check must come first, because the comparisons
        ' below convert the text to a number and such text cannot be converted. Weights of 80 tons
        ' and up are rejected before any flap branch runs.
        If TextBox1.Text = "" Or TextBox1.Text Like "*[!0-9]*" Then
            MsgBox("You must enter your Takeoff weight!")
        ElseIf TextBox1.Text >= 80 Then
            MsgBox("The weight you entered exceeds the 737-700/800's MTOW (79 Tons)")
        Else
            '------------------------------Payload------------------------------------------
            If Not IsNumeric(ComboBox1.Text) Then
                ' "flaps" is the ComboBox text set in the designer, so this catches the case where
                ' nothing was picked, and a flap box that was cleared or typed over. It has to be
                ' tested before the numeric branches, since such text cannot be converted to a number.
                MsgBox("You must select a takeoff flap setting!")
                '------------Flaps 1-----------
            ElseIf ComboBox1.Text = 1 Then
                ' Each flap setting is a ladder of bands that include their upper bound and
                ' exclude their lower one, so exactly one band matches any accepted weight. For
                ' example, with flaps 1 and 66 tons, 66 is not above 68, so this row is skipped.
                ' Next, 66 ≤ 68 and 66 > 64, so 143, 143 and 147 are written. Every later row
                ' needs 64 or less and is skipped. Since 80 and above was refused earlier, this
                ' top row covers 69 to 79.
                If TextBox1.Text <= 79 Then
                    If TextBox1.Text > 68 Then
                        TextBox2.Text = "147"
                        TextBox3.Text = "147"
                        TextBox4.Text = "150"
                    End If
                End If
                If TextBox1.Text <= 68 Then
                    If TextBox1.Text > 64 Then
                        TextBox2.Text = "143"
                        TextBox3.Text = "143"
                        TextBox4.Text = "147"
                    End If
                End If
                If TextBox1.Text <= 64 Then
                    If TextBox1.Text > 60 Then
                        TextBox2.Text = "138"
                        TextBox3.Text = "138"
                        TextBox4.Text = "142"
                    End If
                End If
                If TextBox1.Text <= 60 Then
                    If TextBox1.Text > 56 Then
                        TextBox2.Text = "132"
                        TextBox3.Text = "133"
                        TextBox4.Text = "138"
                    End If
                End If
                If TextBox1.Text <= 56 Then
                    If TextBox1.Text > 52 Then
                        TextBox2.Text = "126"
                        TextBox3.Text = "127"
                        TextBox4.Text = "133"
                    End If
                End If
                If TextBox1.Text <= 52 Then
                    If TextBox1.Text > 48 Then
                        TextBox2.Text = "120"
                        TextBox3.Text = "121"
                        TextBox4.Text = "128"
                    End If
                End If
                If TextBox1.Text <= 48 Then
                    If TextBox1.Text > 44 Then
                        TextBox2.Text = "114"
                        TextBox3.Text = "115"
                        TextBox4.Text = "123"
                    End If
                End If
                If TextBox1.Text <= 44 Then
                    If TextBox1.Text > 40 Then
                        TextBox2.Text = "108"
                        TextBox3.Text = "109"
                        TextBox4.Text = "118"
                    End If
                End If
                ' The bottom row has no lower bound, so every weight from 0 to 40, including 0,
                ' takes it.
                If TextBox1.Text <= 40 Then
                    TextBox2.Text = "101"
                    TextBox3.Text = "102"
                    TextBox4.Text = "112"
                End If
                '---------------Flaps 5------------------
            ElseIf ComboBox1.Text = 5 Then
                ' Flaps 5 uses the same nine bands as flaps 1, with smaller figures in each row.
                ' In every row of every setting, the first figure is never above the second and
                ' the third is the largest.
                If TextBox1.Text <= 79 Then
                    If TextBox1.Text > 68 Then
                        TextBox2.Text = "144"
                        TextBox3.Text = "144"
                        TextBox4.Text = "147"
                    End If
                End If
                If TextBox1.Text <= 68 Then
                    If TextBox1.Text > 64 Then
                        TextBox2.Text = "139"
                        TextBox3.Text = "140"
                        TextBox4.Text = "143"
                    End If
                End If
                If TextBox1.Text <= 64 Then
                    If TextBox1.Text > 60 Then
                        TextBox2.Text = "134"
                        TextBox3.Text = "135"
                        TextBox4.Text = "139"
                    End If
                End If
                If TextBox1.Text <= 60 Then
                    If TextBox1.Text > 56 Then
                        TextBox2.Text = "129"
                        TextBox3.Text = "130"
                        TextBox4.Text = "135"
                    End If
                End If
                If TextBox1.Text <= 56 Then
                    If TextBox1.Text > 52 Then
                        TextBox2.Text = "123"
                        TextBox3.Text = "125"
                        TextBox4.Text = "130"
                    End If
                End If
                If TextBox1.Text <= 52 Then
                    If TextBox1.Text > 48 Then
                        TextBox2.Text = "118"
                        TextBox3.Text = "119"
                        TextBox4.Text = "125"
                    End If
                End If
                If TextBox1.Text <= 48 Then
                    If TextBox1.Text > 44 Then
                        TextBox2.Text = "112"
                        TextBox3.Text = "113"
                        TextBox4.Text = "120"
                    End If
                End If
                If TextBox1.Text <= 44 Then
                    If TextBox1.Text > 40 Then
                        TextBox2.Text = "105"
                        TextBox3.Text = "107"
                        TextBox4.Text = "115"
                    End If
                End If
                If TextBox1.Text <= 40 Then
                    TextBox2.Text = "99"
                    TextBox3.Text = "100"
                    TextBox4.Text = "110"
                End If
                '--------------Flaps 10---------------------
            ElseIf ComboBox1.Text = 10 Then
                ' Flaps 10 allows at most 64 tons, and heavier weights get a warning instead of a
                ' table row.
                If TextBox1.Text > 64 Then
                    ' No row exists above 64 tons for this setting, so after the warning the three
                    ' boxes stay empty from the clearing at the start.
                    MsgBox("You must select a lower flap setting for this weight")
                End If
                ' From here down, the bands are the same ones used for flaps 1 and 5 at 64 tons
                ' and below.
                If TextBox1.Text <= 64 Then
                    If TextBox1.Text > 60 Then
                        TextBox2.Text = "128"
                        TextBox3.Text = "128"
                        TextBox4.Text = "133"
                    End If
                End If
                If TextBox1.Text <= 60 Then
                    If TextBox1.Text > 56 Then
                        TextBox2.Text = "123"
                        TextBox3.Text = "124"
                        TextBox4.Text = "128"
                    End If
                End If
                If TextBox1.Text <= 56 Then
                    If TextBox1.Text > 52 Then
                        TextBox2.Text = "118"
                        TextBox3.Text = "118"
                        TextBox4.Text = "124"
                    End If
                End If
                If TextBox1.Text <= 52 Then
                    If TextBox1.Text > 48 Then
                        TextBox2.Text = "113"
                        TextBox3.Text = "113"
                        TextBox4.Text = "120"
                    End If
                End If
                If TextBox1.Text <= 48 Then
                    If TextBox1.Text > 44 Then
                        TextBox2.Text = "107"
                        TextBox3.Text = "108"
                        TextBox4.Text = "115"
                    End If
                End If
                If TextBox1.Text <= 44 Then
                    If TextBox1.Text > 40 Then
                        TextBox2.Text = "102"
                        TextBox3.Text = "102"
                        TextBox4.Text = "111"
                    End If
                End If
                ' As with the other settings, the last row catches everything at 40 tons or less.
                If TextBox1.Text <= 40 Then
                    TextBox2.Text = "96"
                    TextBox3.Text = "97"
                    TextBox4.Text = "106"
                End If
                '--------------Flaps 15-----------------------
            ElseIf ComboBox1.Text = 15 Then
                ' Flaps 15 stops at 60 tons, so weights from 61 to 79 get only this warning and
                ' empty boxes.
                If TextBox1.Text > 60 Then
                    MsgBox("You must select a lower flap setting for this weight")
                End If
                If TextBox1.Text <= 60 Then
                    If TextBox1.Text > 56 Then
                        TextBox2.Text = "121"
                        TextBox3.Text = "121"
                        TextBox4.Text = "126"
                    End If
                End If
                If TextBox1.Text <= 56 Then
                    If TextBox1.Text > 52 Then
                        TextBox2.Text = "116"
                        TextBox3.Text = "116"
                        TextBox4.Text = "122"
                    End If
                End If
                If TextBox1.Text <= 52 Then
                    If TextBox1.Text > 48 Then
                        TextBox2.Text = "111"
                        TextBox3.Text = "111"
                        TextBox4.Text = "118"
                    End If
                End If
                If TextBox1.Text <= 48 Then
                    If TextBox1.Text > 44 Then
                        TextBox2.Text = "106"
                        TextBox3.Text = "106"
                        TextBox4.Text = "114"
                    End If
                End If
                If TextBox1.Text <= 44 Then
                    If TextBox1.Text > 40 Then
                        TextBox2.Text = "100"
                        TextBox3.Text = "101"
                        TextBox4.Text = "109"
                    End If
                End If
                If TextBox1.Text <= 40 Then
                    TextBox2.Text = "94"
                    TextBox3.Text = "95"
                    TextBox4.Text = "105"
                End If
                '----------------Flaps 25---------------------------------------
            ElseIf ComboBox1.Text = 25 Then
                ' Flaps 25 stops at 56 tons. A 57-ton entry, for example, gets the warning and no
                ' figures.
                If TextBox1.Text > 56 Then
                    MsgBox("You must select a lower flap setting for this weight")
                End If
                If TextBox1.Text <= 56 Then
                    If TextBox1.Text > 52 Then
                        TextBox2.Text = "115"
                        TextBox3.Text = "115"
                        TextBox4.Text = "121"
                    End If
                End If
                If TextBox1.Text <= 52 Then
                    If TextBox1.Text > 48 Then
                        TextBox2.Text = "110"
                        TextBox3.Text = "110"
                        TextBox4.Text = "117"
                    End If
                End If
                If TextBox1.Text <= 48 Then
                    If TextBox1.Text > 44 Then
                        TextBox2.Text = "104"
                        TextBox3.Text = "105"
                        TextBox4.Text = "112"
                    End If
                End If
                If TextBox1.Text <= 44 Then
                    If TextBox1.Text > 40 Then
                        TextBox2.Text = "99"
                        TextBox3.Text = "100"
                        TextBox4.Text = "108"
                    End If
                End If
                ' Because the settings are chained with ElseIf, numeric flap text other than 1, 5,
                ' 10, 15 or 25 (such as "2") matches no branch. It shows no message and leaves all
                ' three boxes empty.
                If TextBox1.Text <= 40 Then
                    TextBox2.Text = "93"
                    TextBox3.Text = "94"
                    TextBox4.Text = "103"
                End If
            End If
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Clipboard.SetText throws for an empty string, so the copy is skipped when no result is
        ' shown, for example after a refused weight or an out-of-range flap setting.
        If TextBox2.Text <> "" Then My.Computer.Clipboard.SetText(TextBox2.Text)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Same guard as the first copy button, reading the second result box.
        If TextBox3.Text <> "" Then My.Computer.Clipboard.SetText(TextBox3.Text)
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Same guard again, for the third result box, which holds the largest of the three
        ' figures.
        If TextBox4.Text <> "" Then My.Computer.Clipboard.SetText(TextBox4.Text)
    End Sub
End Class
