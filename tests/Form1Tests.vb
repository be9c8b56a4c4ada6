' Plays Form1 as a player does: the form is shown, a click runs its Click handler through the
' form's own wiring, and each message box is answered Yes by a timer on the same thread.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each entry is a message box's text, then "|", then the board as Tauler read it while that
    ''' box was open, so tests see the board before any reset that follows the answer.
    ''' </summary>
    Private ReadOnly Missatges As New List(Of String)
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread, so it still fires inside a message box's modal
    ''' loop; every 50 ms it checks for open boxes.
    ''' </summary>
    Private ReadOnly rellotge As New Timer With {.Interval = 50}
    Private form As _3EnLinea.Form1

    Private Function Obrir() As _3EnLinea.Form1
        form = New _3EnLinea.Form1()
        form.Show()
        AddHandler rellotge.Tick,
            Sub()
                ' ToArray takes a snapshot, so closing a box does not change the collection being
                ' walked.
                For Each caixa In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                    ' Mono's message box keeps its text in this field.
                    Dim text = caixa.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(caixa)
                    Missatges.Add(text & "|" & Tauler(form))
                    ' Setting DialogResult closes the modal box and hands Yes back to the code
                    ' that showed it.
                    caixa.DialogResult = DialogResult.Yes
                Next
            End Sub
        ' Without the running timer, the first message box would block the test forever.
        rellotge.Start()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer goes first so no later tick reads the form.
        rellotge.Dispose()
        form?.Dispose()
    End Sub

    Private Sub Jugar(form As Form, ParamArray caselles() As Integer)
        ' OnClick is protected, so reflection reaches it; it raises Click exactly as a real click
        ' would, running whatever handler the form wired.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each n In caselles
            ' Invoke returns only after any message box the click opens has been answered by the
            ' timer.
            onClick.Invoke(form.Controls("PictureBox" & n), {EventArgs.Empty})
        Next
    End Sub

    ' The board as nine digits, cell 1 first: 0 empty, else the player whose image the box shows.
    Private Function Tauler(form As Form) As String
        Dim result = ""
        For n = 1 To 9
            Dim imatge As Bitmap = CType(form.Controls("PictureBox" & n), PictureBox).Image
            Dim marca = 0
            If imatge IsNot Nothing Then
                For jugador = 1 To 2
                    ' A player is recognised by matching the top-left pixel against the image
                    ' files; a box whose image matches neither file counts as 0.
                    Using fitxer As New Bitmap(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "imatges", "tres" & jugador & ".png"))
                        If imatge.GetPixel(0, 0) = fitxer.GetPixel(0, 0) Then marca = jugador
                    End Using
                Next
            End If
            result &= marca
        Next
        Return result
    End Function

    Private Sub Ordinador(form As Form)
        CType(form.Controls("CheckBox1"), CheckBox).Checked = True
    End Sub

    <Fact>
    Sub Start_OpensForm1WithAnEmptyBoardAndPlayer1()
        ' Checks that the assembly's entry point is declared on Form1.
        Assert.Equal(GetType(_3EnLinea.Form1), GetType(_3EnLinea.Form1).Assembly.EntryPoint.DeclaringType)
        Dim form = Obrir()
        Assert.Equal("000000000", Tauler(form))
        Assert.Equal("1", form.Controls("labelJugador").Text)
        Assert.False(CType(form.Controls("CheckBox1"), CheckBox).Checked)
    End Sub

    <Fact>
    Sub TwoPlayers_TakeTurnsAndAMarkedCellIsIgnored()
        Dim form = Obrir()
        Jugar(form, 1)
        Assert.Equal("100000000", Tauler(form))
        Assert.Equal("2", form.Controls("labelJugador").Text)
        Jugar(form, 1)
        Assert.Equal("2", form.Controls("labelJugador").Text)
        Jugar(form, 5)
        Assert.Equal("100020000", Tauler(form))
        Assert.Equal("1", form.Controls("labelJugador").Text)
    End Sub

    <Fact>
    Sub Win_OnTheLastSquareIsAWinNotADraw()
        Dim form = Obrir()
        ' Players alternate, so player 1 holds 1, 3, 8, 5 and 9 and player 2 holds 2, 4, 6 and 7,
        ' giving "121212211"; the ninth move completes 1-5-9.
        Jugar(form, 1, 2, 3, 4, 8, 6, 5, 7, 9)
        Assert.Equal({"Ha guanyat el jugador : 1|121212211", "Vols Tornar a jugar?|121212211"}, Missatges)
    End Sub

    <Fact>
    Sub Draw_FullBoardWithNoLine()
        Dim form = Obrir()
        ' Player 1 holds 1, 3, 4, 8 and 9 and player 2 holds 2, 5, 6 and 7; no line is complete,
        ' giving "121122211".
        Jugar(form, 1, 2, 3, 5, 4, 6, 8, 7, 9)
        Assert.Equal({"Partida en taules|121122211", "Vols Tornar a jugar?|121122211"}, Missatges)
    End Sub

    <Fact>
    Sub Replay_YesClearsTheBoardAndPlayer1Starts()
        Dim form = Obrir()
        ' Player 2 completes the row 4-5-6 on the sixth click.
        Jugar(form, 1, 4, 2, 5, 9, 6)
        Assert.Equal({"Ha guanyat el jugador : 2|110222001", "Vols Tornar a jugar?|110222001"}, Missatges)
        Assert.Equal("000000000", Tauler(form))
        Assert.Equal("1", form.Controls("labelJugador").Text)
        Jugar(form, 5)
        Assert.Equal("000010000", Tauler(form))
    End Sub

    <Fact>
    Sub Computer_WinsWhenItCan()
        Dim form = Obrir()
        ' Player 2 already holds 4 and 5, so after the click on 7 the computer takes 6.
        Jugar(form, 1, 4, 9, 5)
        Ordinador(form)
        Jugar(form, 7)
        Assert.Equal({"Ha guanyat el jugador : 2|100222101", "Vols Tornar a jugar?|100222101"}, Missatges)
        Assert.Equal("1", form.Controls("labelJugador").Text)
    End Sub

    <Fact>
    Sub Computer_BlocksTheFirstCellWherePlayer1WouldWin()
        Dim form = Obrir()
        ' After the click on 2, player 1 threatens cells 3 and 9; the computer blocks 3, the lower
        ' one.
        Jugar(form, 1, 8, 5, 6)
        Ordinador(form)
        Jugar(form, 2)
        Assert.Equal("112012020", Tauler(form))
        Assert.Equal("1", form.Controls("labelJugador").Text)
        Assert.Empty(Missatges)
    End Sub

    <Fact>
    Sub Computer_ElseTakesAFreeCellAndGivesTheTurnBack()
        Dim form = Obrir()
        Ordinador(form)
        ' Cell 5 is index 4 of the board string.
        Jugar(form, 5)
        Dim marques = Tauler(form)
        Assert.Equal("1"c, marques(4))
        Assert.Equal(1, marques.Count(Function(c) c = "2"c))
        Assert.Equal(7, marques.Count(Function(c) c = "0"c))
        Assert.Equal("1", form.Controls("labelJugador").Text)
    End Sub

End Class
