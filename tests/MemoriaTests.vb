Public Class MemoriaTests
    Inherits Forma

    <Fact>
    Sub SiMostraLaTargetaQueSeguiaLaMoguda()
        Obrir()
        Mots(Mot("Haus", "das", "Nom", "casa", "la", 1), Mot("Katze", "die", "Nom", "gat", "el", 1), Mot("Kater", "der", "Nom", "gat", "el", 1), Mot("Grüße", "pl.", "Nom", "salutacions", "les", 1))
        F.TabControl1.SelectedIndex = 3
        F.BNivell1.PerformClick()
        Assert.Equal("la casa", F.LMot1.Text)
        Assert.Equal("1 / 4", F.LEstat.Text)
        F.BSi.PerformClick()
        Assert.Equal("2", Linies()(0).Split(ControlChars.Tab)(7))
        Assert.Equal("die Katze|der Kater", F.LMot2.Text)
        Assert.Equal("1(2) / 3", F.LEstat.Text)
    End Sub

End Class
