''' <summary>
''' Runs a two-player tic-tac-toe game on nine picture boxes, with an optional computer opponent for
''' player 2. Tablero holds the grid state and Jugador holds whose turn it is, and every method
''' shares both. A click maps its box to a row and column, claims the cell, draws that player's
''' image, then checks for a win, then for a draw, then passes the turn. When CheckBox1 is ticked,
''' the turn hand-off calls TiradaOrdinador straight away. That routine tries a winning move first,
''' then a blocking move, then a random one. Reinicialitzar either ends the application or clears
''' the grid, the turn and the images.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' The bounds are inclusive, so this is a 4x4 array, and only indices 1 to 3 are used. A value
    ''' of 0 means empty, and 1 or 2 means the player holding the cell.
    ''' </summary>
    Dim Tablero(3, 3) As Integer
    ''' <summary>
    ''' Holds 1 or 2. It selects the image file and is what labelJugador shows.
    ''' </summary>
    Dim Jugador As Integer = 1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i = 1 To 3
            For j = 1 To 3
                Tablero(i, j) = 0
            Next
        Next

    End Sub


    ''' <summary>
    ''' One handler serves all nine boxes, and sender identifies which box was clicked.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox2.Click, PictureBox3.Click, PictureBox4.Click, PictureBox5.Click, PictureBox6.Click, PictureBox7.Click, PictureBox8.Click, PictureBox9.Click

        Dim picture As PictureBox
        picture = sender
        Dim Fila, Columna As Integer

        ' The boxes are numbered row by row, left to right. For example, PictureBox6 gives row
        ' (6-1)\3+1 = 2 and column 3.
        If picture.Name = "PictureBox1" Then
            Fila = 1
            Columna = 1
        End If

        If picture.Name = "PictureBox2" Then
            Fila = 1
            Columna = 2
        End If


        If picture.Name = "PictureBox3" Then
            Fila = 1
            Columna = 3
        End If


        If picture.Name = "PictureBox4" Then
            Fila = 2
            Columna = 1
        End If

        If picture.Name = "PictureBox5" Then
            Fila = 2
            Columna = 2
        End If


        If picture.Name = "PictureBox6" Then
            Fila = 2
            Columna = 3
        End If


        If picture.Name = "PictureBox7" Then
            Fila = 3
            Columna = 1
        End If


        If picture.Name = "PictureBox8" Then
            Fila = 3
            Columna = 2
        End If



        If picture.Name = "PictureBox9" Then
            Fila = 3
            Columna = 3
        End If

        ' A click on an occupied cell is ignored, and the turn does not change.
        If Tablero(Fila, Columna) <> 0 Then
            Exit Sub
        End If

        Tablero(Fila, Columna) = Jugador
        Dim nomFitxer As String
        ' For player 2 this loads imatges/tres2.png from the startup folder.
        nomFitxer = Application.StartupPath & "/imatges/tres" & Jugador & ".png"

        picture.Image = Image.FromFile(nomFitxer)

        If HasGuanyat(Jugador) Then
            MsgBox("Ha guanyat el jugador : " & Jugador)
            Reinicialitzar()
            Exit Sub
        End If

        ' The draw check runs after the win check because a move that fills the last cell can also
        ' complete a line.
        If SonTaules() Then
            MsgBox("Partida en taules")
            Reinicialitzar()
            Exit Sub
        End If

        If Jugador = 1 Then
            Jugador = 2
            If CheckBox1.Checked Then
                TiradaOrdinador()
            End If
        Else
            Jugador = 1
        End If

        labelJugador.Text = Jugador

    End Sub

    Private Sub Reinicialitzar()

        Dim respuesta As MsgBoxResult
        respuesta = MsgBox("Vols Tornar a jugar?", MsgBoxStyle.Information + MsgBoxStyle.YesNo)

        ' End terminates the whole application, so no reset follows.
        If respuesta = MsgBoxResult.No Then
            End
        End If

        For i = 1 To 3
            For j = 1 To 3
                Tablero(i, j) = 0
            Next
        Next

        Jugador = 1
        labelJugador.Text = Jugador

        ' The images are disposed before clearing because Image.FromFile keeps its file open until
        ' the image is disposed.
        For Each caixa As PictureBox In {PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox6, PictureBox7, PictureBox8, PictureBox9}
            If caixa.Image IsNot Nothing Then caixa.Image.Dispose()
        Next
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
        PictureBox4.Image = Nothing
        PictureBox5.Image = Nothing
        PictureBox6.Image = Nothing
        PictureBox7.Image = Nothing
        PictureBox8.Image = Nothing
        PictureBox9.Image = Nothing

    End Sub

    Private Function SonTaules() As Boolean
        Dim resultat As Boolean
        resultat = True
        For i = 1 To 3
            For j = 1 To 3

                ' A single empty cell is enough to mean the game is not drawn.
                If Tablero(i, j) = 0 Then
                    resultat = False
                End If

            Next
        Next
        Return resultat
    End Function

    ''' <summary>
    ''' The And operator evaluates every test, so all eight lines are checked. The result is True if
    ''' any row, column or diagonal is fully held by jug.
    ''' </summary>
    Private Function HasGuanyat(jug As Integer) As Boolean
        Dim result As Boolean
        result = False

        'Miramos primero las horizontales
        If (Tablero(1, 1) = jug) And (Tablero(1, 2) = jug) And (Tablero(1, 3) = jug) Then
            result = True
        End If

        If (Tablero(2, 1) = jug) And (Tablero(2, 2) = jug) And (Tablero(2, 3) = jug) Then
            result = True
        End If

        If (Tablero(3, 1) = jug) And (Tablero(3, 2) = jug) And (Tablero(3, 3) = jug) Then
            result = True
        End If

        'Miramos las verticales

        If (Tablero(1, 1) = jug) And (Tablero(2, 1) = jug) And (Tablero(3, 1) = jug) Then
            result = True
        End If

        If (Tablero(1, 2) = jug) And (Tablero(2, 2) = jug) And (Tablero(3, 2) = jug) Then
            result = True
        End If

        If (Tablero(1, 3) = jug) And (Tablero(2, 3) = jug) And (Tablero(3, 3) = jug) Then
            result = True
        End If


        'Miramos laes diagonales

        If (Tablero(1, 1) = jug) And (Tablero(2, 2) = jug) And (Tablero(3, 3) = jug) Then
            result = True
        End If

        If (Tablero(3, 1) = jug) And (Tablero(2, 2) = jug) And (Tablero(1, 3) = jug) Then
            result = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Moves for player 2 by priority: win now, otherwise block player 1, otherwise pick a random
    ''' empty cell.
    ''' </summary>
    Private Sub TiradaOrdinador()


        'Opcion 1.- Miramos si el ordinador puede ganar en el siguiente paso 
        For i = 1 To 3
            For j = 1 To 3
                If Tablero(i, j) = 0 Then
                    Tablero(i, j) = 2
                    If HasGuanyat(2) Then
                        PosarFitxaOrdinador(i, j)
                        ' Jugador is still 2 here, so the message names player 2.
                        MsgBox("Ha guanyat el jugador : " & Jugador)
                        Reinicialitzar()
                        Exit Sub
                    Else
                        Tablero(i, j) = 0
                    End If
                End If

            Next
            Next

        'Opcion 2.- Evitamos perder
        For i = 1 To 3
            For j = 1 To 3

                If Tablero(i, j) = 0 Then
                    ' Pretends player 1 takes this cell. The first cell that would give player 1 a
                    ' line is claimed for player 2 instead.
                    Tablero(i, j) = 1
                    If HasGuanyat(1) Then
                        PosarFitxaOrdinador(i, j)
                        Tablero(i, j) = 2
                        Jugador = 1
                        labelJugador.Text = Jugador
                        Exit Sub
                    Else
                        Tablero(i, j) = 0
                    End If
                End If

            Next
        Next

        'Opción 3.- Vamos a elegir aleatoriamente

        Dim aleatori As Random
        aleatori = New Random

        Dim fila As Integer
        Dim columna As Integer


        ' The loop always finds a cell, because the click handler only calls this routine after
        ' SonTaules returned False. A random move here cannot win, since option 1 would already
        ' have found any winning cell.
        While (True)
            ' Next(1, 4) excludes its upper bound, so it returns 1, 2 or 3.
            fila = aleatori.Next(1, 4)
            columna = aleatori.Next(1, 4)
            If Tablero(fila, columna) = 0 Then
                PosarFitxaOrdinador(fila, columna)
                Tablero(fila, columna) = 2
                Jugador = 1
                labelJugador.Text = Jugador
                Exit Sub
            End If
        End While

    End Sub


    ''' <summary>
    ''' Only draws player 2's image in the box for that row and column. Callers write Tablero
    ''' themselves.
    ''' </summary>
    Private Sub PosarFitxaOrdinador(Fila As Integer, Columna As Integer)

        Dim nomFitxer As String = Application.StartupPath & "/imatges/tres2.png"

        If Fila = 1 And Columna = 1 Then
            PictureBox1.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 1 And Columna = 2 Then
            PictureBox2.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 1 And Columna = 3 Then
            PictureBox3.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 2 And Columna = 1 Then
            PictureBox4.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 2 And Columna = 2 Then
            PictureBox5.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 2 And Columna = 3 Then
            PictureBox6.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 3 And Columna = 1 Then
            PictureBox7.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 3 And Columna = 2 Then
            PictureBox8.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If

        If Fila = 3 And Columna = 3 Then
            PictureBox9.Image = Image.FromFile(nomFitxer)
            Exit Sub
        End If


    End Sub

End Class
