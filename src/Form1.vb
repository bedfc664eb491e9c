''' <summary>
''' A Windows Forms digit pad that builds a string of digits in TextBox2 from two sources: button
''' clicks, and keys typed into TextBox1. Each button handler appends one fixed digit to TextBox2
''' and then calls TextBox1.Focus(), so later typing goes to TextBox1 again. TextBox1's KeyPress
''' handler appends a digit for each digit key, and a phone-keypad digit for each letter key. Every
''' change to TextBox2 empties TextBox1, and clicking TextBox2 empties TextBox2 itself, which starts
''' a new number.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Puts focus in TextBox1 at startup so typed keys reach its KeyPress handler straight away.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Every button handler below follows the same two steps: append a single digit to TextBox2,
    ''' then hand focus back to TextBox1. Without the Focus call, the clicked button would keep
    ''' focus and typed keys would skip the KeyPress mapping.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        TextBox2.Text = TextBox2.Text + "9"
        TextBox1.Focus()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        TextBox2.Text = TextBox2.Text + "7"
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus

    End Sub

    ''' <summary>
    ''' Each test is a separate If rather than ElseIf, but KeyChar holds a single character, so at
    ''' most one test matches per key. e.Handled is never set, so the key still goes on to TextBox1
    ''' after this handler runs. Keys such as space or Backspace match no test and leave TextBox2 as
    ''' it is. For example, typing "hello" appends 4, 3, 5, 5, 6, which gives "43556".
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only this branch calls TextBox1.Focus(). The key is already arriving at TextBox1, so
        ' focus stays where it is.
        If e.KeyChar = "1" Then
            TextBox2.Text = TextBox2.Text + "1"
            TextBox1.Focus()
        End If
        If e.KeyChar = "2" Then
            TextBox2.Text = TextBox2.Text + "2"
        End If
        If e.KeyChar = "3" Then
            TextBox2.Text = TextBox2.Text + "3"
        End If
        If e.KeyChar = "4" Then
            TextBox2.Text = TextBox2.Text + "4"
        End If
        If e.KeyChar = "5" Then
            TextBox2.Text = TextBox2.Text + "5"
        End If
        If e.KeyChar = "6" Then
            TextBox2.Text = TextBox2.Text + "6"
        End If
        If e.KeyChar = "7" Then
            TextBox2.Text = TextBox2.Text + "7"
        End If
        If e.KeyChar = "8" Then
            TextBox2.Text = TextBox2.Text + "8"
        End If
        If e.KeyChar = "9" Then
            TextBox2.Text = TextBox2.Text + "9"
        End If
        ' Letters map in groups of three: a to c give 2, d to f give 3, g to i give 4, j to l give
        ' 5, and m to o give 6.
        If e.KeyChar = "a" Then
            TextBox2.Text = TextBox2.Text + "2"
        End If
        If e.KeyChar = "b" Then
            TextBox2.Text = TextBox2.Text + "2"
        End If
        If e.KeyChar = "c" Then
            TextBox2.Text = TextBox2.Text + "2"
        End If
        If e.KeyChar = "d" Then
            TextBox2.Text = TextBox2.Text + "3"
        End If
        If e.KeyChar = "e" Then
            TextBox2.Text = TextBox2.Text + "3"
        End If
        If e.KeyChar = "f" Then
            TextBox2.Text = TextBox2.Text + "3"
        End If
        If e.KeyChar = "g" Then
            TextBox2.Text = TextBox2.Text + "4"
        End If
        If e.KeyChar = "h" Then
            TextBox2.Text = TextBox2.Text + "4"
        End If
        If e.KeyChar = "i" Then
            TextBox2.Text = TextBox2.Text + "4"
        End If
        If e.KeyChar = "j" Then
            TextBox2.Text = TextBox2.Text + "5"
        End If
        If e.KeyChar = "k" Then
            TextBox2.Text = TextBox2.Text + "5"
        End If
        If e.KeyChar = "l" Then
            TextBox2.Text = TextBox2.Text + "5"
        End If
        If e.KeyChar = "m" Then
            TextBox2.Text = TextBox2.Text + "6"
        End If
        If e.KeyChar = "n" Then
            TextBox2.Text = TextBox2.Text + "6"
        End If
        If e.KeyChar = "o" Then
            TextBox2.Text = TextBox2.Text + "6"
        End If
        ' p, q, r and s all give 7, so this digit covers four letters instead of three.
        If e.KeyChar = "p" Then
            TextBox2.Text = TextBox2.Text + "7"
        End If
        If e.KeyChar = "q" Then
            TextBox2.Text = TextBox2.Text + "7"
        End If
        If e.KeyChar = "r" Then
            TextBox2.Text = TextBox2.Text + "7"
        End If
        If e.KeyChar = "s" Then
            TextBox2.Text = TextBox2.Text + "7"
        End If
        ' t, u and v give 8.
        If e.KeyChar = "t" Then
            TextBox2.Text = TextBox2.Text + "8"
        End If
        If e.KeyChar = "u" Then
            TextBox2.Text = TextBox2.Text + "8"
        End If
        If e.KeyChar = "v" Then
            TextBox2.Text = TextBox2.Text + "8"
        End If
        ' w, x, y and z all give 9, the second four-letter group.
        If e.KeyChar = "w" Then
            TextBox2.Text = TextBox2.Text + "9"
        End If
        If e.KeyChar = "x" Then
            TextBox2.Text = TextBox2.Text + "9"
        End If
        If e.KeyChar = "y" Then
            TextBox2.Text = TextBox2.Text + "9"
        End If
        If e.KeyChar = "z" Then
            TextBox2.Text = TextBox2.Text + "9"
        End If
        ' Zero is the only digit with no letters mapped to it.
        If e.KeyChar = "0" Then
            TextBox2.Text = TextBox2.Text + "0"
        End If
    End Sub

    Private Sub TextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyUp
    End Sub
    ''' <summary>
    ''' This handler has no body. It fires whenever TextBox2_TextChanged empties TextBox1, so any
    ''' code added here would run on every digit appended to TextBox2.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Button1 is the only button that appends "1", and no letter maps to 1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        TextBox2.Text = TextBox2.Text + "1"
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBox2.Text = TextBox2.Text + "2"
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Several buttons append the same digit. Buttons 2, 22, 35 and 33 all give "2". Digits 3 to 6
    ''' and 8 each have four buttons, and digits 7 and 9 each have five.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        TextBox2.Text = TextBox2.Text + "2"
        TextBox1.Focus()
    End Sub

    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        TextBox2.Text = TextBox2.Text + "2"
        TextBox1.Focus()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        TextBox2.Text = TextBox2.Text + "2"
        TextBox1.Focus()
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        TextBox2.Text = TextBox2.Text + "3"
        TextBox1.Focus()
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        TextBox2.Text = TextBox2.Text + "3"
        TextBox1.Focus()
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        TextBox2.Text = TextBox2.Text + "3"
        TextBox1.Focus()
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        TextBox2.Text = TextBox2.Text + "4"
        TextBox1.Focus()
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        TextBox2.Text = TextBox2.Text + "4"
        TextBox1.Focus()
    End Sub
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        TextBox2.Text = TextBox2.Text + "4"
        TextBox1.Focus()
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        TextBox2.Text = TextBox2.Text + "5"
        TextBox1.Focus()
    End Sub
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        TextBox2.Text = TextBox2.Text + "5"
        TextBox1.Focus()
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        TextBox2.Text = TextBox2.Text + "5"
        TextBox1.Focus()
    End Sub

    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        TextBox2.Text = TextBox2.Text + "6"
        TextBox1.Focus()
    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        TextBox2.Text = TextBox2.Text + "6"
        TextBox1.Focus()
    End Sub
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        TextBox2.Text = TextBox2.Text + "6"
        TextBox1.Focus()
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        TextBox2.Text = TextBox2.Text + "7"
        TextBox1.Focus()
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        TextBox2.Text = TextBox2.Text + "7"
        TextBox1.Focus()
    End Sub
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        TextBox2.Text = TextBox2.Text + "7"
        TextBox1.Focus()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        TextBox2.Text = TextBox2.Text + "8"
        TextBox1.Focus()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        TextBox2.Text = TextBox2.Text + "8"
        TextBox1.Focus()
    End Sub
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        TextBox2.Text = TextBox2.Text + "8"
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Button10 is the only button that appends "0".
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        TextBox2.Text = TextBox2.Text + "0"
        TextBox1.Focus()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        TextBox2.Text = TextBox2.Text + "8"
        TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        TextBox2.Text = TextBox2.Text + "9"
        TextBox1.Focus()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        TextBox2.Text = TextBox2.Text + "7"
        TextBox1.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        TextBox2.Text = TextBox2.Text + "6"
        TextBox1.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        TextBox2.Text = TextBox2.Text + "5"
        TextBox1.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        TextBox2.Text = TextBox2.Text + "4"
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        TextBox2.Text = TextBox2.Text + "3"
        TextBox1.Focus()
    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        TextBox2.Text = TextBox2.Text + "9"
        TextBox1.Focus()
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        TextBox2.Text = TextBox2.Text + "9"
        TextBox1.Focus()
    End Sub
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        TextBox2.Text = TextBox2.Text + "9"
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Clicking the display clears it and moves focus back to TextBox1, so entry starts over.
    ''' </summary>
    Private Sub TextBox2_Click(sender As Object, e As EventArgs) Handles TextBox2.Click
        ' Setting Text to empty also raises TextBox2_TextChanged, so TextBox1 is emptied at the
        ' same time.
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Runs after every append and every clear of TextBox2, so TextBox1 is emptied each time a
    ''' digit is added. Because KeyPress runs before the typed character is inserted, the clear
    ''' happens first, and the key just typed can still appear in TextBox1 afterwards.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox1.Text = ""
    End Sub
  
    ''' <summary>
    ''' This handler has no body, so Button1 gaining focus changes nothing. Its Click handler moves
    ''' focus back to TextBox1 anyway.
    ''' </summary>
    Private Sub Button1_GotFocus(sender As Object, e As EventArgs) Handles Button1.GotFocus

    End Sub
End Class
