' Runs a click-counting puzzle on one form. Nine inputs are each set by a pair of buttons: one
' button marks the input as 1 in MistyRose, the other marks it as 0 in PowderBlue, and each press
' greys the partner button. Every input button press adds to a shared click counter. The Set Input
' button compares the nine stored values with one fixed pattern: on a match it reveals the hidden
' labels and panel and writes the click count into Label7, and otherwise it hides them again and
' shows a placeholder. A reset button returns colours, inputs, counter and display to their
' starting state, and a help button shows a German description of the game.
Namespace SUPER
''' <summary>
''' All game state lives in this form's fields, so it lasts until the reset button is pressed or the
''' form is closed.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' ClickCount counts every input button click, and only RESET sets it back to 0.
    ''' </summary>
    Dim ClickCount As Integer = 0
    ''' <summary>
    ''' Input1 to Input9 hold 0 or 1 for the nine inputs. They start at 0 while neither button of their pair
    ''' is coloured, so an untouched input already counts as 0.
    ''' </summary>
    Dim Input1 As Single = 0
    Dim Input2 As Single = 0
    Dim Input3 As Single = 0
    Dim Input4 As Single = 0
    Dim Input5 As Single = 0
    Dim Input6 As Single = 0
    Dim Input7 As Single = 0
    Dim Input8 As Single = 0
    Dim Input9 As Single = 0
    ''' <summary>
    ''' Closes the form, and the counter and input values are discarded with it.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Close()
    End Sub
    ''' <summary>
    ''' Hides Label1 to Label5 and Panel1 at start, so the result stays hidden until Set Input finds
    ''' the matching pattern.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Panel1.Visible = False
    End Sub
    ''' <summary>
    ''' Input 1's pair is laid out the other way from the rest: Button1 sets 1 and Button2 sets 0,
    ''' while for inputs 2 to 9 the even-numbered button sets 1 and the odd one sets 0. Pressing the
    ''' same button twice leaves the input unchanged but still counts a click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button2.BackColor = Color.LightGray
        Button1.BackColor = Color.MistyRose
        Input1 = 1
        ClickCount = ClickCount + 1
    End Sub
    ''' <summary>
    ''' Puts everything back to the values the fields start with: all 18 input buttons grey, the
    ''' result hidden, every input 0 and the counter 0. Label9 is hidden here too, and Label7 gets
    ''' the same placeholder that the Else branch of Set Input writes.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Button1.BackColor = Color.LightGray
        Button2.BackColor = Color.LightGray
        Button3.BackColor = Color.LightGray
        Button4.BackColor = Color.LightGray
        Button5.BackColor = Color.LightGray
        Button6.BackColor = Color.LightGray
        Button7.BackColor = Color.LightGray
        Button8.BackColor = Color.LightGray
        Button9.BackColor = Color.LightGray
        Button10.BackColor = Color.LightGray
        Button11.BackColor = Color.LightGray
        Button12.BackColor = Color.LightGray
        Button13.BackColor = Color.LightGray
        Button14.BackColor = Color.LightGray
        Button15.BackColor = Color.LightGray
        Button16.BackColor = Color.LightGray
        Button17.BackColor = Color.LightGray
        Button18.BackColor = Color.LightGray
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label9.Visible = False
        Input1 = 0
        Input2 = 0
        Input3 = 0
        Input4 = 0
        Input5 = 0
        Input6 = 0
        Input7 = 0
        Input8 = 0
        Input9 = 0
        Panel1.Visible = False
        ClickCount = 0
        Label7.Text = "__"
    End Sub
    ''' <summary>
    ''' Greying Button1 before colouring Button2 keeps exactly one button of the pair coloured, and
    ''' that colour matches the value now held in Input1.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button1.BackColor = Color.LightGray
        Button2.BackColor = Color.PowderBlue
        Input1 = 0
        ClickCount = ClickCount + 1
    End Sub
    ''' <summary>
    ''' Input 2 uses Button4 for 1 and Button3 for 0, and every later pair follows the same
    ''' even-one, odd-zero scheme.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Button3.BackColor = Color.LightGray
        Button4.BackColor = Color.MistyRose
        Input2 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button4.BackColor = Color.LightGray
        Button3.BackColor = Color.PowderBlue
        Input2 = 0
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button5.BackColor = Color.LightGray
        Button6.BackColor = Color.MistyRose
        Input3 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Button6.BackColor = Color.LightGray
        Button5.BackColor = Color.PowderBlue
        Input3 = 0
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Button7.BackColor = Color.LightGray
        Button8.BackColor = Color.MistyRose
        Input4 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Button8.BackColor = Color.LightGray
        Button7.BackColor = Color.PowderBlue
        Input4 = 0
        ClickCount = ClickCount + 1
    End Sub
    ''' <summary>
    ''' Input 5 must be 1 in the winning pattern, so Button10 is the button of this pair that leads
    ''' toward a win.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Button9.BackColor = Color.LightGray
        Button10.BackColor = Color.MistyRose
        Input5 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Button10.BackColor = Color.LightGray
        Button9.BackColor = Color.PowderBlue
        Input5 = 0
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Button11.BackColor = Color.LightGray
        Button12.BackColor = Color.MistyRose
        Input6 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Button12.BackColor = Color.LightGray
        Button11.BackColor = Color.PowderBlue
        Input6 = 0
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Button13.BackColor = Color.LightGray
        Button14.BackColor = Color.MistyRose
        Input7 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Button14.BackColor = Color.LightGray
        Button13.BackColor = Color.PowderBlue
        Input7 = 0
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Button15.BackColor = Color.LightGray
        Button16.BackColor = Color.MistyRose
        Input8 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Button16.BackColor = Color.LightGray
        Button15.BackColor = Color.PowderBlue
        Input8 = 0
        ClickCount = ClickCount + 1
    End Sub
    ''' <summary>
    ''' The last pair, Button18 and Button17, drives Input9, which must also be 1 for a win.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Button17.BackColor = Color.LightGray
        Button18.BackColor = Color.MistyRose
        Input9 = 1
        ClickCount = ClickCount + 1
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Button18.BackColor = Color.LightGray
        Button17.BackColor = Color.PowderBlue
        Input9 = 0
        ClickCount = ClickCount + 1
    End Sub
    ''' <summary>
    ''' Example: from reset, pressing Button4, Button6, Button10 and Button18 sets inputs 2, 3, 5
    ''' and 9 to 1 and leaves the other five at 0. The pattern then matches and Label7 shows 4.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        ' The count is taken when Set Input is pressed, and that press is not counted itself. All
        ' inputs start at 0 and four must be 1, so a win needs at least four clicks.
        ' Only one input pattern lights the word: inputs 1 to 9 as 0,1,1,0,1,0,0,0,1. Every other
        ' setting takes the Else branch. The pattern is fixed here and is not derived from the
        ' circuit picture.
        If Input1 = 0 And Input2 = 1 And Input3 = 1 And Input4 = 0 And Input5 = 1 And Input6 = 0 And Input7 = 0 And Input8 = 0 And Input9 = 1 Then
            Label1.Visible = True
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label9.Visible = True
            Label7.ForeColor = Color.LimeGreen
            ' The Integer count is assigned to a String property through implicit conversion, so
            ' four clicks display as "4".
            Label7.Text = ClickCount
            ' The panel's colours are set on every win before it is shown, so they do not depend
            ' on its designer settings.
            Panel1.ForeColor = Color.White
            Panel1.BackColor = Color.Tomato
            Panel1.Visible = True
        Else
            ' Hides the result again, so an earlier win disappears once the inputs change and Set
            ' Input is pressed again. ClickCount is left untouched, so clicks keep adding up until
            ' the reset button is used.
            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            Label5.Visible = False
            Panel1.Visible = False
            Label7.Text = "__"
        End If
    End Sub
    ''' <summary>
    ''' Shows a German help text. It says pupils learn to realise logical links with electronic
    ''' circuits, that training with a separate logic game covering NAND building blocks in positive
    ''' logic comes first, and that the winner is whoever makes the word Super appear with the
    ''' fewest clicks. Each vbCrLf pair leaves a blank line between sentences.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        MsgBox("Grundschüler erhalten Grundkenntnisse aus den Bereichen Technik und Naturwissenschaften." + vbCrLf +
               vbCrLf +
               "Sie lernen hier spielend, wie man logische Verknüpfungen  mit elektronischen Schaltkreisen realisiert." + vbCrLf +
               vbCrLf +
               "Vorausgehend ist ein Training mit dem Lernspiel:" + vbCrLf +
               vbCrLf +
               "- Logik" + vbCrLf +
               vbCrLf +
               "erforderlich." + vbCrLf +
               vbCrLf +
               "Dort sind die wesentlichen Bausteine der NAND-Technik in Positivlogik zu finden." + vbCrLf +
               vbCrLf +
               "Man kann damit anschaulich üben." + vbCrLf +
               vbCrLf +
               "Im Wettbewerb erweist sich derjenige als Meister, der mit der geringsten Anzahl an Klicks das Wort Super zur Anzeige bringt." + vbCrLf +
               vbCrLf)
    End Sub
End Class
End Namespace
