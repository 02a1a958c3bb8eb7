' Simulates sending up to five letters as 5-bit codes across a circuit drawn on PictureBox1. Each
' letter is mapped by K to its alphabet position 1–26, and the binary digits of that number light
' rows of five painted LEDs. Letters arrive either through five single-letter boxes or through a
' word box that TEXTANALYSE splits into its first five characters. Both routes fill the shared
' fields Z1–Z5 and K1–K5. Each Button2 click sends the next position: LEDWERT turns the number
' into bits L1–L5, LEDAUS paints the sender row, and Leitung animates a dotted wire that lights
' the middle row and then the receiver row. NZ counts the clicks, and after the sixth click
' RESETHIER clears every box, field and LED.
Imports System.Drawing
Imports System.Threading

Public Class Form1
    ''' <summary>
    ''' K1 to K5 hold the letter numbers (0 to 26) of positions 1 to 5, copied from KZ right after
    ''' each call to K. KZ is K's only output.
    ''' </summary>
    Dim K1, K2, K3, K4, K5, KZ As Integer
    Dim N As Single = 0
    Dim D1, D2, D3, D4, D5 As Integer
    ''' <summary>
    ''' While EINGABE is 0, the five single-letter handlers translate their box. Any other value
    ''' makes them ignore text changes.
    ''' </summary>
    Dim EINGABE As Single = 0
    ''' <summary>
    ''' Z is the only input K reads, so it must be set before each call. Z1 to Z5 keep the letters
    ''' of the five positions and are shown again in TextBox6 to TextBox10 when sent.
    ''' </summary>
    Dim Z, Z1, Z2, Z3, Z4, Z5 As Char
    Dim ZTEXT As String
    ''' <summary>
    ''' L1 to L5 are the bits of the letter being sent, from L1 (value 1) to L5 (value 16). LEDWERT
    ''' sets them, and all three LED rows read them, so every row shows the same pattern.
    ''' </summary>
    Dim L1 As Single = 0
    Dim L2 As Single = 0
    Dim L3 As Single = 0
    Dim L4 As Single = 0
    Dim L5 As Single = 0
    ''' <summary>
    ''' ZL is the number of the letter currently being sent, taken from K1 to K5 according to NZ.
    ''' </summary>
    Dim ZL As Single
    ''' <summary>
    ''' NZ is the position the next Button2 click sends, 1 to 5. Value 6 marks the closing click
    ''' that triggers the reset.
    ''' </summary>
    Dim NZ As Single = 1
    ''' <summary>
    ''' LEER stays 1 until some letter has been entered, and Button2 sends only while it is 0.
    ''' </summary>
    Dim LEER As Single = 1

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Close()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False

        ' Graphics.FromImage draws into the picture's own bitmap, so these outlines survive every
        ' Refresh, while the fills drawn later through CreateGraphics do not. PictureBox1.Image
        ' must already be set. Each row has five 12 px circles 22 px apart. The first five form
        ' the sender row at y 290, the next five the receiver row.
        Using g = Graphics.FromImage(PictureBox1.Image)
            g.DrawEllipse(Pens.Black, 122, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 144, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 166, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 188, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 210, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 668, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 690, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 712, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 734, 290, 12, 12)
            g.DrawEllipse(Pens.Black, 756, 290, 12, 12)

            ' The middle row at y 155 is the one LEDLEITUNG lights halfway along the wire.
            g.DrawEllipse(Pens.Black, 393, 155, 12, 12)
            g.DrawEllipse(Pens.Black, 415, 155, 12, 12)
            g.DrawEllipse(Pens.Black, 437, 155, 12, 12)
            g.DrawEllipse(Pens.Black, 459, 155, 12, 12)
            g.DrawEllipse(Pens.Black, 481, 155, 12, 12)
        End Using

    End Sub

    ''' <summary>
    ''' Uppercases the entry and, through the Char assignment, keeps only its first character. It
    ''' writes that character back into the box and records its number. Typing "b" leaves "B" in the
    ''' box and sets K1 to 2.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If EINGABE = 0 Then
            Z = TextBox1.Text.ToUpper()
            Z1 = Z
            If TextBox1.TextLength > 0 Then
                TextBox1.Text = Z
                ' Only a non-empty box clears LEER. Emptying the box again does not set it back to
                ' 1.
                LEER = 0
            End If
            N = 1
            K()
            K1 = KZ
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the TextBox1 handler for position 2 (Z2, K2). The handlers for positions 3 to
    ''' 5 follow the same pattern.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        If EINGABE = 0 Then
            Z = TextBox2.Text.ToUpper()
            Z2 = Z
            If TextBox2.TextLength > 0 Then
                TextBox2.Text = Z
                LEER = 0
            End If
            N = 2
            K()
            K2 = KZ
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        If EINGABE = 0 Then
            Z = TextBox3.Text.ToUpper()
            Z3 = Z
            If TextBox3.TextLength > 0 Then
                TextBox3.Text = Z
                LEER = 0
            End If
            N = 3
            K()
            K3 = KZ
        End If
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        If EINGABE = 0 Then
            Z = TextBox4.Text.ToUpper()
            Z4 = Z
            If TextBox4.TextLength > 0 Then
                TextBox4.Text = Z
                LEER = 0
            End If
            N = 4
            K()
            K4 = KZ
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        If EINGABE = 0 Then
            Z = TextBox5.Text.ToUpper()
            Z5 = Z
            If TextBox5.TextLength > 0 Then
                TextBox5.Text = Z
                LEER = 0
            End If
            N = 5
            K()
            K5 = KZ
        End If
    End Sub


    ''' <summary>
    ''' Maps A to Z onto 1 to 26. Any other character, or none, gives 0, so no lamp lights.
    ''' </summary>
    Private Sub K()
        ' Clearing first keeps a previous letter's number from surviving a digit or symbol. The
        ' comparisons are case-sensitive, which is why every caller uppercases before calling.
        KZ = 0
        If Z = "A" Then KZ = 1
        If Z = "B" Then KZ = 2
        If Z = "C" Then KZ = 3
        If Z = "D" Then KZ = 4
        If Z = "E" Then KZ = 5
        If Z = "F" Then KZ = 6
        If Z = "G" Then KZ = 7
        If Z = "H" Then KZ = 8
        If Z = "I" Then KZ = 9
        If Z = "J" Then KZ = 10
        If Z = "K" Then KZ = 11
        If Z = "L" Then KZ = 12
        If Z = "M" Then KZ = 13
        If Z = "N" Then KZ = 14
        If Z = "O" Then KZ = 15
        If Z = "P" Then KZ = 16
        If Z = "Q" Then KZ = 17
        If Z = "R" Then KZ = 18
        If Z = "S" Then KZ = 19
        If Z = "T" Then KZ = 20
        If Z = "U" Then KZ = 21
        If Z = "V" Then KZ = 22
        If Z = "W" Then KZ = 23
        If Z = "X" Then KZ = 24
        If Z = "Y" Then KZ = 25
        If Z = "Z" Then KZ = 26
    End Sub

    ''' <summary>
    ''' Called from Leitung when the wire reaches the middle, so LEDWERT must already have set L1 to
    ''' L5.
    ''' </summary>
    Private Sub LEDKasten()

        LEDLEITUNG()
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Refresh repaints from the bitmap, wiping the previous click's LED fills and wire dots so
        ' each letter starts from bare outlines.
        PictureBox1.Refresh()
        ' The word box is locked while the letters are being sent and unlocked after the cycle
        ' resets, or at once when there is nothing to send.
        TextBox11.ReadOnly = True

        ' With nothing entered, the click only hides the labels and unlocks the word box; nothing
        ' is drawn.
        If LEER = 1 Then
            Label4.Visible = False
            Label3.Visible = False
            Label2.Visible = False
            TextBox11.ReadOnly = False

        End If

        If LEER = 0 Then


            ' Picks the letter for the current position. On the sixth click none of these branches
            ' match, so ZL keeps the fifth letter's number and that pattern is drawn once more
            ' before the reset.
            If NZ = 1 Then
                ZL = K1
                TextBox6.Text = Z1
            End If

            If NZ = 2 Then
                ZL = K2
                TextBox7.Text = Z2
            End If
            If NZ = 3 Then
                ZL = K3
                TextBox8.Text = Z3
            End If
            If NZ = 4 Then
                ZL = K4
                TextBox9.Text = Z4
            End If
            If NZ = 5 Then
                ZL = K5
                TextBox10.Text = Z5
            End If

            ' LEDWERT has to run first, because LEDAUS and Leitung both paint from the L1 to L5
            ' bits it sets.
            Call LEDWERT()
            Call LEDAUS()
            Call Leitung()

            ' Highlights the box of the letter just sent. On the sixth click all five boxes turn
            ' black.
            If NZ = 1 Then TextBox1.ForeColor = Color.DarkOrange Else TextBox1.ForeColor = Color.Black
            If NZ = 2 Then TextBox2.ForeColor = Color.DarkOrange Else TextBox2.ForeColor = Color.Black
            If NZ = 3 Then TextBox3.ForeColor = Color.DarkOrange Else TextBox3.ForeColor = Color.Black
            If NZ = 4 Then TextBox4.ForeColor = Color.DarkOrange Else TextBox4.ForeColor = Color.Black
            If NZ = 5 Then TextBox5.ForeColor = Color.DarkOrange Else TextBox5.ForeColor = Color.Black

            NZ = NZ + 1

            ' After the sixth click the whole display and all state are cleared for a new word.
            If NZ = 7 Then
                NZ = 1
                Call RESETHIER()
                TextBox11.ReadOnly = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Splits ZL into binary digits, with L1 as the lowest bit. For example, 13 = 8 + 4 + 1 sets
    ''' L4, L3 and L1. All bits are cleared first, so 0 or any value outside 1 to 26 leaves every
    ''' LED dark.
    ''' </summary>
    Private Sub LEDWERT()

        L1 = 0
        L2 = 0
        L3 = 0
        L4 = 0
        L5 = 0

        If ZL = 1 Then L1 = 1
        If ZL = 2 Then L2 = 1
        If ZL = 3 Then L1 = 1 : L2 = 1
        If ZL = 4 Then L3 = 1
        If ZL = 5 Then L1 = 1 : L3 = 1
        If ZL = 6 Then L3 = 1 : L2 = 1
        If ZL = 7 Then L1 = 1 : L2 = 1 : L3 = 1
        If ZL = 8 Then L4 = 1
        If ZL = 9 Then L1 = 1 : L4 = 1
        If ZL = 10 Then L2 = 1 : L4 = 1
        If ZL = 11 Then L1 = 1 : L2 = 1 : L4 = 1
        If ZL = 12 Then L3 = 1 : L4 = 1
        If ZL = 13 Then L1 = 1 : L3 = 1 : L4 = 1
        If ZL = 14 Then L2 = 1 : L3 = 1 : L4 = 1
        If ZL = 15 Then L1 = 1 : L2 = 1 : L3 = 1 : L4 = 1
        If ZL = 16 Then L5 = 1
        If ZL = 17 Then L1 = 1 : L5 = 1
        If ZL = 18 Then L5 = 1 : L2 = 1
        If ZL = 19 Then L5 = 1 : L2 = 1 : L1 = 1
        If ZL = 20 Then L5 = 1 : L3 = 1
        If ZL = 21 Then L5 = 1 : L3 = 1 : L1 = 1
        If ZL = 22 Then L5 = 1 : L3 = 1 : L2 = 1
        If ZL = 23 Then L5 = 1 : L3 = 1 : L2 = 1 : L1 = 1
        If ZL = 24 Then L5 = 1 : L4 = 1
        If ZL = 25 Then L5 = 1 : L4 = 1 : L1 = 1
        If ZL = 26 Then L5 = 1 : L4 = 1 : L2 = 1


    End Sub

    ''' <summary>
    ''' Paints the sender row red or dark grey. L1 sits rightmost at x 210 and L5 leftmost at x 122,
    ''' so the row reads as a binary number with the high bit on the left. For 13 the row reads off,
    ''' on, on, off, on.
    ''' </summary>
    Private Sub LEDAUS()


        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim brushd = New SolidBrush(Color.DarkGray)
        Dim brushr = New SolidBrush(Color.Red)

        If L1 = 1 Then g.FillEllipse(brushr, 210, 290, 12, 12) Else g.FillEllipse(brushd, 210, 290, 12, 12)
        If L2 = 1 Then g.FillEllipse(brushr, 188, 290, 12, 12) Else g.FillEllipse(brushd, 188, 290, 12, 12)
        If L3 = 1 Then g.FillEllipse(brushr, 166, 290, 12, 12) Else g.FillEllipse(brushd, 166, 290, 12, 12)
        If L4 = 1 Then g.FillEllipse(brushr, 144, 290, 12, 12) Else g.FillEllipse(brushd, 144, 290, 12, 12)
        If L5 = 1 Then g.FillEllipse(brushr, 122, 290, 12, 12) Else g.FillEllipse(brushd, 122, 290, 12, 12)
        g.Dispose() : brushd.Dispose() : brushr.Dispose()


    End Sub

    ''' <summary>
    ''' Same bit-to-LED painting for the middle row, x 393 to 481 at y 155.
    ''' </summary>
    Private Sub LEDLEITUNG()


        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim brushd = New SolidBrush(Color.DarkGray)
        Dim brushr = New SolidBrush(Color.Red)

        If L1 = 1 Then g.FillEllipse(brushr, 481, 155, 12, 12) Else g.FillEllipse(brushd, 481, 155, 12, 12)
        If L2 = 1 Then g.FillEllipse(brushr, 459, 155, 12, 12) Else g.FillEllipse(brushd, 459, 155, 12, 12)
        If L3 = 1 Then g.FillEllipse(brushr, 437, 155, 12, 12) Else g.FillEllipse(brushd, 437, 155, 12, 12)
        If L4 = 1 Then g.FillEllipse(brushr, 415, 155, 12, 12) Else g.FillEllipse(brushd, 415, 155, 12, 12)
        If L5 = 1 Then g.FillEllipse(brushr, 393, 155, 12, 12) Else g.FillEllipse(brushd, 393, 155, 12, 12)
        g.Dispose() : brushd.Dispose() : brushr.Dispose()


    End Sub

    ''' <summary>
    ''' Same bit-to-LED painting for the receiver row, x 668 to 756 at y 290.
    ''' </summary>
    Private Sub LEDRX()


        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim brushd = New SolidBrush(Color.DarkGray)
        Dim brushr = New SolidBrush(Color.Red)

        If L1 = 1 Then g.FillEllipse(brushr, 756, 290, 12, 12) Else g.FillEllipse(brushd, 756, 290, 12, 12)
        If L2 = 1 Then g.FillEllipse(brushr, 734, 290, 12, 12) Else g.FillEllipse(brushd, 734, 290, 12, 12)
        If L3 = 1 Then g.FillEllipse(brushr, 712, 290, 12, 12) Else g.FillEllipse(brushd, 712, 290, 12, 12)
        If L4 = 1 Then g.FillEllipse(brushr, 690, 290, 12, 12) Else g.FillEllipse(brushd, 690, 290, 12, 12)
        If L5 = 1 Then g.FillEllipse(brushr, 668, 290, 12, 12) Else g.FillEllipse(brushd, 668, 290, 12, 12)
        g.Dispose() : brushd.Dispose() : brushr.Dispose()


    End Sub

    ''' <summary>
    ''' Full reset on demand, the same one Button2 runs after its sixth click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Call RESETHIER()
        TextBox11.TabIndex = 1
    End Sub

    ''' <summary>
    ''' Restores the start state: all 15 LEDs dark grey, every letter box and field cleared, NZ back
    ''' to 1, LEER back to 1, and the word box emptied and unlocked.
    ''' </summary>
    Private Sub RESETHIER()

        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim brushd = New SolidBrush(Color.DarkGray)
        ' Refresh repaints at once, so it must come before the fills. Called afterwards, it would
        ' erase them.
        PictureBox1.Refresh()


        g.FillEllipse(brushd, 122, 290, 12, 12)
        g.FillEllipse(brushd, 144, 290, 12, 12)
        g.FillEllipse(brushd, 166, 290, 12, 12)
        g.FillEllipse(brushd, 188, 290, 12, 12)
        g.FillEllipse(brushd, 210, 290, 12, 12)

        g.FillEllipse(brushd, 668, 290, 12, 12)
        g.FillEllipse(brushd, 690, 290, 12, 12)
        g.FillEllipse(brushd, 712, 290, 12, 12)
        g.FillEllipse(brushd, 734, 290, 12, 12)
        g.FillEllipse(brushd, 756, 290, 12, 12)

        g.FillEllipse(brushd, 393, 155, 12, 12)
        g.FillEllipse(brushd, 415, 155, 12, 12)
        g.FillEllipse(brushd, 437, 155, 12, 12)
        g.FillEllipse(brushd, 459, 155, 12, 12)
        g.FillEllipse(brushd, 481, 155, 12, 12)
        g.Dispose() : brushd.Dispose()


        ' Assigning these boxes raises their TextChanged handlers, which recompute Z and K values
        ' as a side effect.
        Z1 = Nothing
        Z2 = Nothing
        Z3 = Nothing
        Z4 = Nothing
        Z5 = Nothing
        TextBox1.Text = Z1
        TextBox2.Text = Z2
        TextBox3.Text = Z3
        TextBox4.Text = Z4
        TextBox5.Text = Z5

        TextBox6.Text = Z1
        TextBox7.Text = Z2
        TextBox8.Text = Z3
        TextBox9.Text = Z4
        TextBox10.Text = Z5

        L1 = 0
        L2 = 0
        L3 = 0
        L4 = 0
        L5 = 0

        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False


        KZ = 0
        ' LEER is set only after the boxes are rewritten, so no handler run by those writes can
        ' leave it at 0.
        LEER = 1
        N = 1
        NZ = 1
        TextBox1.ForeColor = Color.Black
        TextBox2.ForeColor = Color.Black
        TextBox3.ForeColor = Color.Black
        TextBox4.ForeColor = Color.Black
        TextBox5.ForeColor = Color.Black


        ' Emptying the word box raises its handler, which does nothing for empty text.
        TextBox11.Text = ""
        TextBox11.ReadOnly = False
        TextBox11.TabIndex = 1

    End Sub

    ''' <summary>
    ''' Shows a German help text that explains the 5-bit letter coding and asks for letters only.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        MsgBox("Grundschüler erhalten Grundkenntnisse aus den Bereichen Technik und Naturwissenschaften." + vbCrLf + vbCrLf + "Die Kinder können mit 5-Bit-Wörtern zur Kodierung von Buchstaben umgehen. Die Buchstaben des Alphabets wurden numeriert" + vbCrLf + "und die Bits mit Kippschaltern auf 1 oder 0 gesetzt. Beim Empfänger leuchteten LEDs. " + vbCrLf + vbCrLf + "Sie haben damit geheime Nachrichten übertragen." + vbCrLf + vbCrLf + "Dieses Lernspiel ist eine Ergänzung zum Aufbau der Schaltung mit Modulen aus dem Elektronika-Baukasten." + vbCrLf + vbCrLf + "Bitte nur Buchstaben eingeben! Ziffern, Leer- und Sonderzeichen werden nicht kodiert." + vbCrLf + vbCrLf + "Wer im Unterricht diese Übung verpasst hat, kann sie am PC nachholen." + vbCrLf + vbCrLf + vbCrLf)
    End Sub

    ''' <summary>
    ''' Word-box route. The uppercased word is first copied whole into TextBox1, whose handler keeps
    ''' only its first letter. TEXTANALYSE then splits it. "hallo" gives H, A, L, L, O with numbers
    ''' 8, 1, 12, 12, 15. Deleting the word leaves the previous letters in place.
    ''' </summary>
    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged

        ZTEXT = TextBox11.Text.ToUpper()

        If TextBox11.TextLength > 0 Then
            TextBox1.Text = ZTEXT
            LEER = 0
            Call TEXTANALYSE()
        End If

    End Sub

    ''' <summary>
    ''' Mid returns an empty string past the end of the text, so a short word leaves the later
    ''' positions empty. Characters after the fifth are ignored.
    ''' </summary>
    Private Sub TEXTANALYSE()

        Z1 = Mid(ZTEXT, 1, 1)
        Z2 = Mid(ZTEXT, 2, 1)
        Z3 = Mid(ZTEXT, 3, 1)
        Z4 = Mid(ZTEXT, 4, 1)
        Z5 = Mid(ZTEXT, 5, 1)

        If Z1 <> "" Then
            Z = Z1
            N = 1
            K()
            K1 = KZ
        End If
        If Z2 <> "" Then
            Z = Z2
            N = 2
            K()
            K2 = KZ
        End If
        If Z3 <> "" Then
            Z = Z3
            N = 2
            K()
            K3 = KZ
        End If
        If Z4 <> "" Then
            Z = Z4
            N = 2
            K()
            K4 = KZ
        End If
        If Z5 <> "" Then
            Z = Z5
            N = 2
            K()
            K5 = KZ
        End If

        ' Writing the boxes raises their handlers, which, while EINGABE is 0, repeat the same
        ' conversion.
        TextBox1.Text = Z1
        TextBox2.Text = Z2
        TextBox3.Text = Z3
        TextBox4.Text = Z4
        TextBox5.Text = Z5

    End Sub

    ''' <summary>
    ''' Draws a horizontal packet of five 6 px dots, 10 px apart, reaching left from posx. farbe 1
    ''' paints yellow, farbe 2 uses the RGB(192, 192, 192) brush, and any other value draws nothing.
    ''' </summary>
    Private Sub Paketh(ByVal posx As Integer, posy As Integer, farbe As Integer)
        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim yellowbrush = New SolidBrush(Color.Yellow)
        Dim weissbrush = New SolidBrush(Color.FromArgb(RGB(192, 192, 192)))


        If farbe = 1 Then
            g.FillEllipse(yellowbrush, posx, posy, 6, 6)
            g.FillEllipse(yellowbrush, posx - 10, posy, 6, 6)
            g.FillEllipse(yellowbrush, posx - 20, posy, 6, 6)
            g.FillEllipse(yellowbrush, posx - 30, posy, 6, 6)
            g.FillEllipse(yellowbrush, posx - 40, posy, 6, 6)
        End If
        If farbe = 2 Then
            g.FillEllipse(weissbrush, posx, posy, 6, 6)
            g.FillEllipse(weissbrush, posx - 10, posy, 6, 6)
            g.FillEllipse(weissbrush, posx - 20, posy, 6, 6)
            g.FillEllipse(weissbrush, posx - 30, posy, 6, 6)
            g.FillEllipse(weissbrush, posx - 40, posy, 6, 6)
        End If
    End Sub

    ''' <summary>
    ''' Vertical packet of five dots reaching upward from posy, with the same farbe rule as Paketh.
    ''' </summary>
    Private Sub Paketv(ByVal posx As Integer, posy As Integer, farbe As Integer)
        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim yellowbrush = New SolidBrush(Color.Yellow)
        Dim weissbrush = New SolidBrush(Color.FromArgb(RGB(192, 192, 192)))

        If farbe = 1 Then
            g.FillEllipse(yellowbrush, posx, posy, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy - 10, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy - 20, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy - 30, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy - 40, 6, 6)
        End If
        If farbe = 2 Then
            g.FillEllipse(weissbrush, posx, posy, 6, 6)
            g.FillEllipse(weissbrush, posx, posy - 10, 6, 6)
            g.FillEllipse(weissbrush, posx, posy - 20, 6, 6)
            g.FillEllipse(weissbrush, posx, posy - 30, 6, 6)
            g.FillEllipse(weissbrush, posx, posy - 40, 6, 6)
        End If
    End Sub
    ''' <summary>
    ''' Vertical packet of five dots reaching downward from posy, with the same farbe rule as
    ''' Paketh.
    ''' </summary>
    Private Sub Paketdown(ByVal posx As Integer, posy As Integer, farbe As Integer)
        Dim g As Graphics = Me.PictureBox1.CreateGraphics()
        Dim yellowbrush = New SolidBrush(Color.Yellow)
        Dim weissbrush = New SolidBrush(Color.FromArgb(RGB(192, 192, 192)))

        If farbe = 1 Then
            g.FillEllipse(yellowbrush, posx, posy, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy + 10, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy + 20, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy + 30, 6, 6)
            g.FillEllipse(yellowbrush, posx, posy + 40, 6, 6)
        End If
        If farbe = 2 Then
            g.FillEllipse(weissbrush, posx, posy, 6, 6)
            g.FillEllipse(weissbrush, posx, posy + 10, 6, 6)
            g.FillEllipse(weissbrush, posx, posy + 20, 6, 6)
            g.FillEllipse(weissbrush, posx, posy + 30, 6, 6)
            g.FillEllipse(weissbrush, posx, posy + 40, 6, 6)
        End If
    End Sub

    ''' <summary>
    ''' Moves a packet rightward schritte times, abstand px per step, holding each position for
    ''' pause ms. With beginn 100, schritte 3 and abstand 20, packets are drawn at 100, 120 and 140.
    ''' The first two are repainted with farbe 2 in the loop and 140 by the closing call. With
    ''' schritte 0 the loop is skipped, and only the closing call runs, at beginn minus abstand.
    ''' </summary>
    Private Sub Laufennachrechts(ByVal beginn As Integer, posy As Integer, schritte As Integer, abstand As Integer, pause As Integer)
        Dim posx As Integer = beginn
        While schritte > 0
            Call Paketh(posx, posy, 1)
            Thread.Sleep(pause)
            If schritte > 1 Then Call Paketh(posx, posy, 2)
            posx = posx + abstand
            schritte = schritte - 1
        End While

        Call Paketh(posx - abstand, posy, 2)
    End Sub
    ''' <summary>
    ''' Moves a packet upward. Unlike the rightward version there is no closing repaint, so the last
    ''' packet stays yellow.
    ''' </summary>
    Private Sub Laufenvertikal(ByVal posx As Integer, beginny As Integer, schritte As Integer, abstand As Integer, pause As Integer)
        Dim posy As Integer = beginny
        While schritte > 0

            Call Paketv(posx, posy, 1)

            Thread.Sleep(pause)
            If schritte > 1 Then Call Paketv(posx, posy, 2)
            posy = posy - abstand
            schritte = schritte - 1
        End While

    End Sub

    ''' <summary>
    ''' Moves a packet downward. As in Laufenvertikal, the last packet is left yellow.
    ''' </summary>
    Private Sub Laufendown(ByVal posx As Integer, beginny As Integer, schritte As Integer, abstand As Integer, pause As Integer)
        Dim posy As Integer = beginny
        While schritte > 0
            Call Paketdown(posx, posy, 1)
            Thread.Sleep(pause)
            If schritte > 1 Then Call Paketdown(posx, posy, 2)
            posy = posy + abstand
            schritte = schritte - 1
        End While

    End Sub

    ''' <summary>
    ''' n is doubled, then i counts up while n counts down. The gap between them starts at 2n − 1
    ''' and shrinks by 2 each pass, so exactly n dots are drawn. For n 29 and pitch 6 from x 168,
    ''' the last dot lands at x 336. A count of 0 or less draws nothing.
    ''' </summary>
    Private Sub Drahth(ByVal posx As Integer, ByVal posy As Integer, ByVal n As Integer, ByVal pitch As Integer, ByVal delay As Integer)
        Dim g As Graphics = Me.PictureBox1.CreateGraphics
        Dim yellowbrush = New SolidBrush(Color.Yellow)
        Dim i As Integer = 1
        Dim sposx As Integer

        sposx = posx
        n = 2 * n

        While i < n
            g.FillEllipse(yellowbrush, sposx, posy, 6, 6)
            Thread.Sleep(delay)
            i = i + 1
            sposx = sposx + pitch
            n = n - 1
        End While
        g.Dispose() : yellowbrush.Dispose()
    End Sub
    ''' <summary>
    ''' Same dot count as Drahth, but each dot is pitch px higher than the previous one.
    ''' </summary>
    Private Sub Drahtup(ByVal posx As Integer, ByVal posy As Integer, ByVal n As Integer, ByVal pitch As Integer, ByVal delay As Integer)
        Dim g As Graphics = Me.PictureBox1.CreateGraphics
        Dim yellowbrush = New SolidBrush(Color.Yellow)
        Dim i As Integer = 1
        Dim sposy As Integer

        sposy = posy
        n = 2 * n

        While i < n
            g.FillEllipse(yellowbrush, posx, sposy, 6, 6)
            Thread.Sleep(delay)
            i = i + 1
            sposy = sposy - pitch
            n = n - 1
        End While
        g.Dispose() : yellowbrush.Dispose()
    End Sub

    ''' <summary>
    ''' Same dot count as Drahth, but each dot is pitch px lower than the previous one.
    ''' </summary>
    Private Sub Drahtdown(ByVal posx As Integer, ByVal posy As Integer, ByVal n As Integer, ByVal pitch As Integer, ByVal delay As Integer)
        Dim g As Graphics = Me.PictureBox1.CreateGraphics
        Dim yellowbrush = New SolidBrush(Color.Yellow)
        Dim i As Integer = 1
        Dim sposy As Integer

        sposy = posy
        n = 2 * n

        While i < n
            g.FillEllipse(yellowbrush, posx, sposy, 6, 6)
            Thread.Sleep(delay)
            i = i + 1
            sposy = sposy + pitch
            n = n - 1
        End While
        g.Dispose() : yellowbrush.Dispose()
    End Sub

    ''' <summary>
    ''' Traces the wire in a fixed order. It runs 16 dots up from (168, 250) to y 160, then 29 dots
    ''' right to x 336, lights the middle row and pauses 200 ms. It then runs 33 dots right from 526
    ''' to 718 and 13 dots down to y 231, and lights the receiver row. At 20 ms per dot, the 91 dots
    ''' plus the pause take about two seconds, all sleeping on the UI thread.
    ''' </summary>
    Private Sub Leitung()
        Call Drahtup(168, 250, 16, 6, 20)
        Call Drahth(168, 159, 29, 6, 20)
        Call LEDKasten()
        Thread.Sleep(200)
        Call Drahth(526, 159, 33, 6, 20)
        Call Drahtdown(718, 159, 13, 6, 20)
        Call LEDRX()
    End Sub

    ''' <summary>
    ''' Setting EINGABE to 1 makes the five single-letter handlers ignore the box writes TEXTANALYSE
    ''' performs, so the K values come only from TEXTANALYSE.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs)
        If TextBox11.TextLength > 0 Then
            TextBox1.Text = ZTEXT
            LEER = 0
            EINGABE = 1
            Call TEXTANALYSE()
        End If

    End Sub

End Class
