''' <summary>
''' Drives Form1 through its own event methods and checks how typed and clicked keys become phone
''' keypad digits in TextBox2. Each test opens a fresh form and disposes it with Using, so TextBox2
''' starts empty and digits pile up only within one test. Raise reaches the protected On... methods
''' by reflection, so key presses and clicks reach the form's handlers without real input.
''' </summary>
Public Class Form1Tests

    ' Each key with its phone keypad digit.
    Private Const Typed As String = "abcdefghijklmnopqrstuvwxyz0123456789"
    Private Const Digits As String = "22233344455566677778889999" & "0123456789"

    Private Shared Function Opened() As Form1
        Dim form As New Form1()
        ' Show raises Load and creates the window, which the focus checks rely on.
        form.Show()
        Return form
    End Function

    ' Raises a protected On... method as the control itself raises it.
    Private Shared Sub Raise(control As Control, name As String, e As EventArgs)
        ' Looking the method up on Control finds the protected member, and invoking it still runs
        ' any override and raises the event.
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub StartLoadsPictureAndFocusesTextBox1()
        Using form = Opened()
            Assert.Equal(New Drawing.Size(538, 319), form.BackgroundImage.Size)
            Assert.Same(form.Controls("TextBox1"), form.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub TypingAddsKeypadDigitsAndEmptiesTextBox1()
        Using form = Opened()
            Dim input = form.Controls("TextBox1"), output = form.Controls("TextBox2")
            For Each key In Typed & "A!"
                input.Text = "typed"
                Raise(input, "OnKeyPress", New KeyPressEventArgs(key))
                ' Only lowercase letters and digits empty TextBox1; "A" and "!" leave it unchanged
                ' and add no digit, as the final check shows.
                Assert.Equal(If(Char.IsLower(key) OrElse Char.IsDigit(key), "", "typed"), input.Text)
            Next
            Assert.Equal(Digits, output.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OnScreenKeysAddKeypadDigitsAndRefocusTextBox1()
        Using form = Opened()
            Dim output = form.Controls("TextBox2")
            For Each button In form.Controls.OfType(Of Button)().Where(Function(b) b.Text.Length = 1)
                button.Focus()
                button.PerformClick()
                ' Button K gives index 10 and so '5'; the name prefix tells which button failed.
                Assert.Equal(button.Name & " " & Digits(Typed.IndexOf(button.Text.ToLower())), button.Name & " " & output.Text.Last())
                Assert.Same(form.Controls("TextBox1"), form.ActiveControl)
            Next
            ' Each of the 36 single-character buttons adds exactly one digit.
            Assert.Equal(36, output.Text.Length)
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnTextBox2ClearsBothBoxes()
        Using form = Opened()
            Dim input = form.Controls("TextBox1"), output = form.Controls("TextBox2")
            output.Text = "435"
            input.Text = "A!"
            ' Focusing TextBox2 first shows that the click itself sends focus back to TextBox1.
            output.Focus()
            Raise(output, "OnClick", EventArgs.Empty)
            Assert.Equal("", output.Text)
            Assert.Equal("", input.Text)
            Assert.Same(input, form.ActiveControl)
        End Using
    End Sub
End Class
