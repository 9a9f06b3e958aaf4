''' <summary>
''' Tests of what the SUPER game does, through SUPER.Form1 as the program's start creates it.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance and so a fresh form; Dispose below releases it after that
    ''' test.
    ''' </summary>
    Private ReadOnly Form As SUPER.Form1

    Public Sub New()
        ' The start: My.Application's OnCreateMainForm picks the main form.
        Dim hidden = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' The generated application class is looked up by name and built through its non-public
        ' constructor, so the form comes from the same start-up path the program runs instead of a
        ' plain New.
        Dim appType = GetType(SUPER.Form1).Assembly.GetType("My.MyApplication")
        Dim app = Activator.CreateInstance(appType, True)
        appType.GetMethod("OnCreateMainForm", hidden).Invoke(app, Nothing)
        Form = appType.GetProperty("MainForm", hidden).GetValue(app)
        ' Showing the form and pumping messages once lets its handles exist and its Load code run
        ' before any test clicks.
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    ''' <summary>The "1" and the "0" button of each input, inputs 1 to 9.</summary>
    Private Function Pairs() As Button()()
        ' Index 0 of each pair is the "1" button and index 1 the "0" button; the designer numbers
        ' alternate, so input 1 is Button1/Button2 but input 2 is Button4/Button3.
        Return {New Button() {Form.Button1, Form.Button2}, New Button() {Form.Button4, Form.Button3},
                New Button() {Form.Button6, Form.Button5}, New Button() {Form.Button8, Form.Button7},
                New Button() {Form.Button10, Form.Button9}, New Button() {Form.Button12, Form.Button11},
                New Button() {Form.Button14, Form.Button13}, New Button() {Form.Button16, Form.Button15},
                New Button() {Form.Button18, Form.Button17}}
    End Function

    Private Function Letters() As Label()
        Return {Form.Label1, Form.Label2, Form.Label3, Form.Label4, Form.Label5}
    End Function

    Private Sub SetInputs(ParamArray values As Integer())
        ' Each value picks a button as 1 - value: a 1 clicks index 0 (the "1" button) and a 0
        ' clicks index 1, so SetInputs(0, 1) presses Button2 then Button4.
        Dim p = Pairs()
        For i = 0 To values.Length - 1
            p(i)(1 - values(i)).PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub StartShowsTheGameWithTheWordHidden()
        Assert.Equal("Lernspiel: SUPER", Form.Text)
        Assert.All(Letters(), Sub(l) Assert.False(l.Visible))
        Assert.False(Form.Panel1.Visible)
        Assert.Equal("__", Form.Label7.Text)
    End Sub

    <Fact>
    Public Sub EachPairColoursItsButtons()
        For Each pair In Pairs()
            pair(0).PerformClick()
            Assert.Equal(Color.MistyRose, pair(0).BackColor)
            Assert.Equal(Color.LightGray, pair(1).BackColor)
            pair(1).PerformClick()
            Assert.Equal(Color.PowderBlue, pair(1).BackColor)
            Assert.Equal(Color.LightGray, pair(0).BackColor)
        Next
    End Sub

    <Fact>
    Public Sub SetInputShowsTheWordOnlyForTheWinningPattern()
        ' Input 2 is pressed twice: every press counts.
        SetInputs(0, 1, 1, 0, 1, 0, 0, 0, 1)
        ' Nine presses from SetInputs plus this one give ten, which is the "10" expected in
        ' Label7.
        Pairs()(1)(0).PerformClick()
        Form.Button22.PerformClick()
        Assert.True(Form.Panel1.Visible)
        Assert.All(Letters(), Sub(l) Assert.True(l.Visible))
        Assert.True(Form.Label9.Visible)
        Assert.Equal("10", Form.Label7.Text)
        Assert.Equal(Color.LimeGreen, Form.Label7.ForeColor)

        ' Switching input 9 to "0" breaks the pattern, so the next check must hide the word again.
        Pairs()(8)(1).PerformClick()
        Form.Button22.PerformClick()
        Assert.All(Letters(), Sub(l) Assert.False(l.Visible))
        Assert.Equal("__", Form.Label7.Text)
    End Sub

    <Fact>
    Public Sub ResetClearsTheBoardAndTheCount()
        SetInputs(0, 1, 1, 0, 1, 0, 0, 0, 1)
        Form.Button22.PerformClick()
        ' This extra press comes after the check, so Reset must also clear colours and counts
        ' changed after a result is shown.
        Pairs()(0)(0).PerformClick()
        Form.Button21.PerformClick()
        For Each pair In Pairs()
            Assert.All(pair, Sub(b) Assert.Equal(Color.LightGray, b.BackColor))
        Next
        Assert.All(Letters(), Sub(l) Assert.False(l.Visible))
        Assert.False(Form.Label9.Visible)
        Assert.False(Form.Panel1.Visible)
        Assert.Equal("__", Form.Label7.Text)

        ' Count and inputs are back to 0 (input 1 too), so four presses of "1" win.
        For Each i In {1, 2, 4, 8}
            ' Indices 1, 2, 4 and 8 are inputs 2, 3, 5 and 9; with everything else left at 0 from
            ' the reset, this matches the winning pattern in four presses.
            Pairs()(i)(0).PerformClick()
        Next
        Form.Button22.PerformClick()
        Assert.Equal("4", Form.Label7.Text)
    End Sub

    <Fact>
    Public Sub HinweiseShowsTheHelpText()
        Dim shown As String = Nothing
        ' PerformClick blocks until the modal message box closes, but its message loop still runs
        ' this timer, which reads the box's private text field and closes it; if no box is found,
        ' shown stays Nothing and the assertion fails.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.GetType().Name = "MessageBoxForm" Then
                        shown = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                        f.Close()
                        Exit For
                    End If
                Next
            End Sub
        closer.Start()
        Form.Button19.PerformClick()
        closer.Dispose()
        Assert.Contains("Lernspiel", shown)
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Form.Button20.PerformClick()
        ' The form was opened with Show, not ShowDialog, so closing it also disposes it.
        Assert.True(Form.IsDisposed)
    End Sub
End Class
