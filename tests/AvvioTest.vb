Public Class AvvioTest
    <Fact>
    Public Sub SiApreMassimizzataConUnPulsantePerCorsoEMathMagic()
        Using f As New FrmInizioAnno()
            f.Show()
            ' Mono legge sempre Normal da WindowState: conta lo spazio che il gestore delle finestre le dà.
            Dim limite = Date.Now.AddSeconds(5)
            While Not f.Bounds.Contains(Screen.PrimaryScreen.WorkingArea) AndAlso Date.Now < limite
                Application.DoEvents()
            End While
            Assert.True(f.Bounds.Contains(Screen.PrimaryScreen.WorkingArea))
            Assert.Equal({"addizione", "animali", "classificazioni", "decina", "futuro", "incantesimi", "mente", "misura",
                          "numeri", "percorsi", "piantei", "pozioni", "problemi", "sottrazione", "teletrasporto", "volo",
                          "BtnMathMagic"},
                         f.FlpCorsi.Controls.Cast(Of Control).Select(Function(c) c.Name))
            Assert.All(f.FlpCorsi.Controls.Cast(Of Control), Sub(c) Assert.NotNull(c.BackgroundImage))
        End Using
    End Sub
End Class
