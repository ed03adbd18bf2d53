''' <summary>
''' Opens the form on an empty folder and checks that the window covers the primary screen's working
''' area and that the course panel is laid out as the load handler builds it.
''' </summary>
Public Class AvvioTest
    <Fact>
    Public Sub SiApreMassimizzataConUnPulsantePerCorsoEMathMagic()
        Using f = Apri(NuovaCartella())
            ' Mono legge sempre Normal da WindowState: conta lo spazio che il gestore delle finestre le dà.
            Attendi(Function() f.Bounds.Contains(Screen.PrimaryScreen.WorkingArea), 5)
            Assert.True(f.Bounds.Contains(Screen.PrimaryScreen.WorkingArea))
            ' The order follows the Corsi table, since SetChildIndex moves BtnMathMagic to the
            ' last position after the loop.
            Assert.Equal({"addizione", "animali", "classificazioni", "decina", "futuro", "incantesimi", "mente", "misura",
                          "numeri", "percorsi", "piantei", "pozioni", "problemi", "sottrazione", "teletrasporto", "volo",
                          "BtnMathMagic"},
                         f.FlpCorsi.Controls.Cast(Of Control).Select(Function(c) c.Name))
            Assert.All(f.FlpCorsi.Controls.Cast(Of Control), Sub(c) Assert.NotNull(c.BackgroundImage))
        End Using
    End Sub
End Class
