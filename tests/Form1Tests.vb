' Plays Form1 as a player does: the form is shown, a click runs its Click handler through the
' form's own wiring, and each message box is answered Yes by a timer on the same thread.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly Missatges As New List(Of String)
    Private ReadOnly rellotge As New Timer With {.Interval = 50}
    Private form As _3EnLinea.Form1

    Private Function Obrir() As _3EnLinea.Form1
        form = New _3EnLinea.Form1()
        form.Show()
        AddHandler rellotge.Tick,
            Sub()
                For Each caixa In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                    ' Mono's message box keeps its text in this field.
                    Dim text = caixa.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(caixa)
                    Missatges.Add(text & "|" & Tauler(form))
                    caixa.DialogResult = DialogResult.Yes
                Next
            End Sub
        rellotge.Start()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        rellotge.Dispose()
        form?.Dispose()
    End Sub

    ' The board as nine digits, cell 1 first: 0 empty, else the player whose image the box shows.
    Private Function Tauler(form As Form) As String
        Dim result = ""
        For n = 1 To 9
            Dim imatge As Bitmap = CType(form.Controls("PictureBox" & n), PictureBox).Image
            Dim marca = 0
            If imatge IsNot Nothing Then
                For jugador = 1 To 2
                    Using fitxer As New Bitmap(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "imatges", "tres" & jugador & ".png"))
                        If imatge.GetPixel(0, 0) = fitxer.GetPixel(0, 0) Then marca = jugador
                    End Using
                Next
            End If
            result &= marca
        Next
        Return result
    End Function

    <Fact>
    Sub Start_OpensForm1WithAnEmptyBoardAndPlayer1()
        Assert.Equal(GetType(_3EnLinea.Form1), GetType(_3EnLinea.Form1).Assembly.EntryPoint.DeclaringType)
        Dim form = Obrir()
        Assert.Equal("000000000", Tauler(form))
        Assert.Equal("1", form.Controls("labelJugador").Text)
        Assert.False(CType(form.Controls("CheckBox1"), CheckBox).Checked)
    End Sub

End Class
