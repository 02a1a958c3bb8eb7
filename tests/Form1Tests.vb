''' <summary>
''' One test for each job of the telegraph window, through Form1 as the program shows it, then the
''' rules that sending rests on. The tests share one class, so they run one after another.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' X positions of the five sender lamps, left to right. The sender and receiver rows are read
    ''' at y 290 and the middle row at y 155, all in PictureBox1 coordinates.
    ''' </summary>
    ReadOnly SenderLamps As Integer() = {122, 144, 166, 188, 210}
    ReadOnly MiddleLamps As Integer() = {393, 415, 437, 459, 481}
    ReadOnly ReceiverLamps As Integer() = {668, 690, 712, 734, 756}
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts with a fresh
    ''' window, and Dispose releases it afterwards.
    ''' </summary>
    ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
        ' Lets the shown form paint before any test reads pixels from the screen.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Function Box(name As String) As TextBox
        ' The result is converted implicitly to TextBox, so the named control must really be one.
        Return form.Controls(name)
    End Function

    Function Shown(name As String) As Boolean
        Return form.Controls(name).Visible
    End Function

    Sub Click(name As String)
        CType(form.Controls(name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Reads the pixel from the real screen rather than from the picture's bitmap. Anything drawn
    ''' over PictureBox1 on screen is therefore what gets seen. The x and y are relative to
    ''' PictureBox1 and are turned into screen coordinates first.
    ''' </summary>
    Function ScreenColor(x As Integer, y As Integer) As Integer
        Dim p = form.Controls("PictureBox1").PointToScreen(New Point(x, y))
        Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
            g.CopyFromScreen(p, Point.Empty, New Size(1, 1))
            Return bmp.GetPixel(0, 0).ToArgb()
        End Using
    End Function

    ''' <summary>
    ''' Reads the lamps from the screen, left to right: 1 for red, 0 for gray, ? for anything else.
    ''' </summary>
    Function Lamps(xs As Integer(), y As Integer) As String
        Dim result = ""
        For Each x In xs
            ' Sampling 6 pixels right and down from a lamp's corner lands inside the lamp, where
            ' its fill color shows.
            Dim c = ScreenColor(x + 6, y + 6)
            result &= If(c = Color.Red.ToArgb(), "1", If(c = Color.DarkGray.ToArgb(), "0", "?"))
        Next
        Return result
    End Function

    Function Letters(first As Integer) As String
        Dim result = ""
        For i = first To first + 4
            result &= Box("TextBox" & i).Text & "|"
        Next
        Return result
    End Function

    Sub AssertAllCleared()
        Assert.Equal("|||||", Letters(1))
        Assert.Equal("|||||", Letters(6))
        Assert.Equal("", Box("TextBox11").Text)
        Assert.False(Box("TextBox11").ReadOnly)
        Assert.False(Shown("Label2") Or Shown("Label3") Or Shown("Label4"))
        Assert.Equal("00000", Lamps(SenderLamps, 290))
    End Sub

    <Fact>
    Public Sub StartDrawsTheFifteenLampOutlinesAndHidesTheLabels()
        Dim image As Bitmap = CType(form.Controls("PictureBox1"), PictureBox).Image
        For Each lamp In SenderLamps.Concat(ReceiverLamps).Select(Function(x) New Point(x, 290)).
                Concat(MiddleLamps.Select(Function(x) New Point(x, 155)))
            ' At the lamp's left edge, 6 pixels down, the outline has been drawn, so the pixel is
            ' not white.
            Assert.NotEqual(Color.White.ToArgb(), image.GetPixel(lamp.X, lamp.Y + 6).ToArgb())
            ' The centre is still white, so each lamp is only an outline until it is lit.
            Assert.Equal(Color.White.ToArgb(), image.GetPixel(lamp.X + 6, lamp.Y + 6).ToArgb())
        Next
        Assert.False(Shown("Label2") Or Shown("Label3") Or Shown("Label4"))
    End Sub

    <Fact>
    Public Sub LetterBoxShowsItsFirstLetterInUpperCaseAndSendsItsCode()
        ' Assigning Text runs the form's change handler, which turns "bq" into "B".
        Box("TextBox1").Text = "bq"
        Assert.Equal("B", Box("TextBox1").Text)
        Click("Button2")
        Assert.Equal("B", Box("TextBox6").Text)
        Assert.Equal("00010", Lamps(SenderLamps, 290))
    End Sub

    <Fact>
    Public Sub WordBoxSpreadsItsFirstFiveLettersOverTheLetterBoxes()
        Box("TextBox11").Text = "sos"
        ' Three letters fill three boxes and the other two stay empty, so the joined text ends in
        ' three separators.
        Assert.Equal("S|O|S|||", Letters(1))
        Box("TextBox11").Text = "telegrafie"
        ' Only the first five letters are kept, so "telegrafie" becomes T, E, L, E, G.
        Assert.Equal("T|E|L|E|G|", Letters(1))
    End Sub

    <Fact>
    Public Sub SendenSendsTheFirstLetterOverTheWire()
        Box("TextBox11").Text = "sos"
        Click("Button2")
        ' Letters(6) reads TextBox6 to TextBox10, the receiving side.
        Assert.Equal("S|||||", Letters(6))
        Assert.True(Shown("Label2") And Shown("Label3") And Shown("Label4"))
        Assert.Equal(Color.DarkOrange, Box("TextBox1").ForeColor)
        Assert.True(Box("TextBox11").ReadOnly)
        Assert.Equal("10011", Lamps(SenderLamps, 290))
        ' The wire's first and last dots.
        Assert.Equal(Color.Yellow.ToArgb(), ScreenColor(171, 253))
        ' Both points are relative to PictureBox1, like every ScreenColor call.
        Assert.Equal(Color.Yellow.ToArgb(), ScreenColor(721, 234))
        Assert.Equal("10011", Lamps(MiddleLamps, 155))
        ' PictureBox2 covers the receiver's leftmost lamp on screen under Mono.
        Assert.Equal("0011", Lamps(ReceiverLamps.Skip(1).ToArray(), 290))
    End Sub

    <Fact>
    Public Sub EachClickSendsTheNextLetterAndTheSixthResets()
        Box("TextBox11").Text = "sos"
        Click("Button2")
        ' The second click sends the second letter, O, and the highlight moves from TextBox1 to
        ' TextBox2.
        Click("Button2")
        Assert.Equal("S|O||||", Letters(6))
        Assert.Equal(Color.DarkOrange, Box("TextBox2").ForeColor)
        Assert.Equal(Color.Black, Box("TextBox1").ForeColor)
        Assert.Equal("01111", Lamps(SenderLamps, 290))
        ' A missing letter is sent as no code, not as the previous one.
        Click("Button2")
        ' The third click sends the last S; the fourth finds TextBox4 empty, so every sender lamp
        ' goes gray.
        Click("Button2")
        Assert.Equal("00000", Lamps(SenderLamps, 290))
        ' The fifth click meets another empty box, and the sixth clears the whole window, just as
        ' Button1 does.
        For i = 5 To 6
            Click("Button2")
        Next
        AssertAllCleared()
    End Sub

    <Fact>
    Public Sub SendenWithNothingEnteredSendsNothing()
        Click("Button2")
        Assert.Equal("|||||", Letters(6))
        Assert.False(Shown("Label2") Or Shown("Label3") Or Shown("Label4"))
        Assert.DoesNotContain("1", Lamps(SenderLamps, 290))
    End Sub

    <Fact>
    Public Sub ResetClearsEverythingAndTheNextWordStartsAtItsFirstLetter()
        Box("TextBox11").Text = "sos"
        Click("Button2")
        Click("Button1")
        AssertAllCleared()
        ' After the reset no word is left, so sending shows nothing and the receiving boxes stay
        ' empty.
        Click("Button2")
        Assert.False(Shown("Label2") Or Shown("Label3") Or Shown("Label4"))
        Assert.Equal("|||||", Letters(6))
        Box("TextBox11").Text = "ab"
        ' "ab" sends A rather than B, which shows the send position went back to the first letter.
        ' Lamp code 00001 is A's.
        Click("Button2")
        Assert.Equal("A|||||", Letters(6))
        Assert.Equal("00001", Lamps(SenderLamps, 290))
    End Sub

    <Fact>
    Public Sub HinweiseShowsTheHints()
        Dim text As String = Nothing
        ' The message box opened by Button3 is modal, so PerformClick does not return until it
        ' closes. This Windows Forms timer ticks on the UI thread inside the box's message loop,
        ' reads the text and closes the box.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                                   ' The box may not be open yet at an early tick, so the timer
                                   ' keeps polling.
                                   If box Is Nothing Then Return
                                   timer.Stop()
                                   ' Mono's message box keeps its text in this field.
                                   text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                   box.Close()
                               End Sub
        timer.Start()
        Click("Button3")
        Assert.Contains("Bitte nur Buchstaben eingeben!", text)
        Assert.Contains("5-Bit-Wörtern", text)
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Click("Button4")
        ' Closing a window shown with Show disposes it, which is what this checks.
        Assert.True(form.IsDisposed)
    End Sub
End Class
