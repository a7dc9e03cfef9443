''' <summary>
''' Tests the Estat tab (index 3) and the Memoria tab (index 4). Estat counts cards per level on
''' five buttons. A level button opens Memoria on that level's first card. Si and No then move the
''' shown card and its alternatives up or down a level in the list file. LEstat reads "position /
''' count"; a number in parentheses counts the level's cards linked to the shown one by a shared
''' word.
''' </summary>
Public Class MemoriaTests
    Inherits Forma

    <Fact>
    Sub SiMostraLaTargetaQueSeguiaLaMoguda()
        Obrir()
        Mots(Mot("Haus", "das", "Nom", "casa", "la", 1), Mot("Katze", "die", "Nom", "gat", "el", 1), Mot("Kater", "der", "Nom", "gat", "el", 1), Mot("Grüße", "pl.", "Nom", "salutacions", "les", 1))
        Nivell(F.BNivell1)
        Assert.Equal("la casa", F.LMot1.Text)
        Assert.Equal("1 / 4", F.LEstat.Text)
        F.BSi.PerformClick()
        Assert.Equal("2", Linies()(0).Split(ControlChars.Tab)(7))
        Assert.Equal("die Katze|der Kater", F.LMot2.Text)
        ' Katze and Kater share "gat", so both are joined with "|" and counted as 2. Three level-1
        ' cards remain.
        Assert.Equal("1(2) / 3", F.LEstat.Text)
    End Sub

    Private Sub Nivell(ByVal Boto As Button)
        F.TabControl1.SelectedIndex = 3
        Boto.PerformClick()
    End Sub

    <Fact>
    Sub EstatComptaLesTargetesDeCadaNivell()
        Obrir()
        F.TabControl1.SelectedIndex = 3
        Assert.Equal({"Error amb el fitxer de la base de dades de paraules. Creeu un llistat de paraules abans d'iniciar el test."}, Missatges)
        Assert.Equal({"0", "0", "0", "0", "0"}, Botons())
        Mots(Capcalera, Mot("Haus", "das", "Nom", "casa", "la", 1), Mot("Katze", "die", "Nom", "gat", "el", 5), Mot("Hund", "der", "Nom", "gos", "el", 1), "sense nivell")
        F.TabControl1.SelectedIndex = 0
        F.TabControl1.SelectedIndex = 3
        ' The header and the line without a level are not counted.
        Assert.Equal({"2", "0", "0", "0", "1"}, Botons())
    End Sub

    <Fact>
    Sub UnBotoDeNivellDesaLaDataIMostraLaPrimeraTargeta()
        Obrir()
        Mots(Capcalera, Mot("Haus", "das", "Nom", "casa", "la", 1), Mot("Katze", "die", "Nom", "gat", "el", 2), Mot("Hund", "der", "Nom", "gos", "el", 2))
        Nivell(F.BNivell2)
        Assert.Equal(4, F.TabControl1.SelectedIndex)
        Assert.Equal("die Katze", F.LMot2.Text)
        Assert.Equal("1 / 2", F.LEstat.Text)
        Assert.StartsWith("(0) " & Format(Now, "d-M-yy"), F.LData2.Text)
        Dim lConfig = File.ReadAllLines(Config)
        Assert.InRange(CDate(lConfig(10)), Now.AddMinutes(-1), Now)
        Assert.Equal(New Date(2026, 12, 1, 10, 30, 0), CDate(lConfig(9)))
    End Sub

    <Fact>
    Sub LaTargetaMostraElMotLesAlternativesIElsComentaris()
        Obrir()
        Mots(Capcalera, Mot("Katze", "die", "Nom", "gat", "el", 1, "Tier", "animal"), Mot("Hund", "der", "Nom", "gos", "el", 2), Mot("Kater", "der", "Nom", "gat", "el", 1), Mot("Katze", "die", "Nom", "mixa", "la", 1), Mot("Haus", "das", "Nom", "casa", "la", 1))
        Nivell(F.BNivell1)
        ' Katze/gat, Kater/gat and Katze/mixa are linked, giving "1(3)". LCom1 joins the category
        ' and the Catalan note.
        Assert.Equal({"die Katze|der Kater", "el gat|la mixa", "Tier", "Nom animal", " 1", "dma 01-12-2026 10:00:00", "1(3) / 4"}, {F.LMot2.Text, F.LMot1.Text, F.LCom2.Text, F.LCom1.Text, F.LNivell.Text, F.LData.Text, F.LEstat.Text})
        Assert.Equal(Color.FromArgb(255, 192, 255), F.Panel2.BackColor)
        Llanca(F.Label2, "OnClick", EventArgs.Empty)
        Assert.False(F.Panel3.Visible)
        F.BSeguent.PerformClick()
        Assert.True(F.Panel3.Visible)
        ' Next skips the linked cards at positions 2 and 3 and goes to Haus, position 4. Hund is
        ' level 2 and not counted.
        Assert.Equal({"das Haus", "4 / 4"}, {F.LMot2.Text, F.LEstat.Text})
        Assert.Equal(Color.FromArgb(128, 255, 128), F.Panel2.BackColor)
        F.Button4.PerformClick()
        Assert.Equal({"la mixa", "3 / 4"}, {F.LMot1.Text, F.LEstat.Text})
        F.BSeguent.PerformClick()
        F.BSeguent.PerformClick()
        ' Two steps forward from position 3 wrap back to the first card.
        Assert.Equal("1(3) / 4", F.LEstat.Text)
        F.Button4.PerformClick()
        ' Going back from the first card stays there.
        Assert.Equal("1(3) / 4", F.LEstat.Text)
    End Sub

    <Fact>
    Sub SiINoMouenLaTargetaILesAlternatives()
        Obrir("3", "5")
        Mots(Capcalera, Mot("Katze", "die", "Nom", "gat", "el", 4), Mot("Haus", "das", "Nom", "casa", "la", 3), Mot("Kater", "der", "Nom", "gat", "el", 4), Mot("Hund", "der", "Nom", "gos", "el", 4))
        Nivell(F.BNivell4)
        Dim lAbans = Linies()
        F.BSi.PerformClick()
        Assert.Equal(lAbans, File.ReadAllLines(Llista & ".tmp2.txt"))
        Assert.Equal({"5", "3", "5", "4"}, Nivells())
        Assert.Equal({"der Hund", "1 / 1"}, {F.LMot2.Text, F.LEstat.Text})
        F.BNo.PerformClick()
        Assert.Equal({"5", "3", "5", "1"}, Nivells())
        ' After the last card of the level, the window returns to Estat.
        Assert.Equal(3, F.TabControl1.SelectedIndex)
        Assert.Equal({"1", "0", "1", "0", "2"}, Botons())
    End Sub

    <Fact>
    Sub SiAlNivell5INoAlNivell1NoMouenRes()
        Obrir()
        Mots(Capcalera, Mot("Haus", "das", "Nom", "casa", "la", 5), Mot("Katze", "die", "Nom", "gat", "el", 1))
        Nivell(F.BNivell5)
        F.BSi.PerformClick()
        Nivell(F.BNivell1)
        F.BNo.PerformClick()
        Assert.Equal({"Aquesta paraula ja estava a l'últim nivell.", "Aquesta paraula ja estava al primer nivell."}, Missatges)
        Assert.Equal({"5", "1"}, Nivells())
        ' Neither refused move writes the .tmp2.txt backup.
        Assert.False(File.Exists(Llista & ".tmp2.txt"))
    End Sub

    <Fact>
    Sub UnNivellBuitIUnaTargetaSenseDataILlarga()
        Obrir()
        Mots(Capcalera, Mot("Donaudampfschifffahrtsgesellschaft", "die", "Nom", "companyia", "la", 1, "", "", "ahir"))
        Nivell(F.BNivell3)
        ' An empty level shows no word and "0 / 0".
        Assert.Equal({"", "0 / 0"}, {F.LMot1.Text, F.LEstat.Text})
        Nivell(F.BNivell1)
        ' A date that is not a valid time shows with "-" instead of a day count.
        Assert.Equal("- ahir", F.LData.Text)
        Assert.Equal({24, 16}, {F.LMot1.Top, F.LMot2.Top})
    End Sub

End Class
