''' <summary>
''' Tests the search tab. The constructor opens the window with a header and four cards and selects
''' tab 5. Each test then calls Cercar, which sets the direction radio, the flexible option and the
''' term, clicks search, and splits the results box into non-empty lines. Each result line is the
''' category followed by two "article word (note)" parts. With RDe the Catalan part comes first;
''' otherwise the German part does.
''' </summary>
Public Class CercaTests
    Inherits Forma

    Private Function Cercar(ByVal Terme As String, ByVal Opcio As RadioButton, Optional ByVal Flexible As Boolean = True) As String()
        Opcio.Checked = True
        F.CFlexibleCerca.Checked = Flexible
        F.TCerca.Text = Terme
        F.BCerca.PerformClick()
        Return Resultats()
    End Function

    Private Function Resultats() As String()
        Return F.TResultats.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from this data and a fresh
    ''' window.
    ''' </summary>
    Sub New()
        Obrir()
        Mots(Capcalera, Mot("Grüße", "pl.", "Frase", "salutacions", "les", 1), Mot("Katze", "die", "Nom", "gat", "el", 1, "Tier", "animal"), Mot("Sammlung", "die", "Nom", "Col·lecció", "la", 1), Mot("Gedicht", "das", "Nom", "poema", "el", 1))
        F.TabControl1.SelectedIndex = 5
    End Sub

    <Fact>
    Sub CercaPerTotDeICa()
        Assert.Equal({"Nom" & vbTab & "die Katze (Tier)" & vbTab & "el gat (animal)"}, Cercar("katz", F.RTot))
        Assert.Equal({"Nom" & vbTab & "el gat (animal)" & vbTab & "die Katze (Tier)"}, Cercar("Katze", F.RDe))
        ' RDe looks only in the German column, so a Catalan word finds nothing.
        Assert.Empty(Cercar("gat", F.RDe))
        ' Matching ignores case: "GAT" finds "gat".
        Assert.Equal({"Nom" & vbTab & "die Katze (Tier)" & vbTab & "el gat (animal)"}, Cercar("GAT", F.RCa))
    End Sub

    <Fact>
    Sub ElsCaractersFlexiblesIgualenLesGrafies()
        ' Flexible characters let "gruesse" match "Grüße" and "col.leccio" match "Col·lecció".
        Assert.Equal({"Frase" & vbTab & "pl. Grüße" & vbTab & "les salutacions"}, Cercar("gruesse", F.RTot))
        Assert.Single(Cercar("col.leccio", F.RCa))
        Assert.Single(Cercar("Col·lecció", F.RCa))
        Assert.Single(Cercar("Col·lecció", F.RTot))
        Assert.Single(Cercar("poema", F.RCa))
        Assert.Single(Cercar("poema", F.RTot))
        F.CFlexibleCaracters.Checked = False
        ' Once the option is off, only the exact spelling matches.
        Assert.Empty(Cercar("gruesse", F.RTot))
        Assert.Single(Cercar("Grüße", F.RDe))
    End Sub

    <Fact>
    Sub LaCercaExactaDemanaElMotSencer()
        ' Exact search needs the whole word but still ignores case.
        Assert.Empty(Cercar("katz", F.RTot, False))
        Assert.Single(Cercar("katze", F.RTot, False))
        Assert.Single(Cercar("gat", F.RCa, False))
        Assert.Empty(Cercar("ga", F.RCa, False))
    End Sub

    <Fact>
    Sub UnaLiniaBuidaOCurtaNoAturaLaCerca()
        ' An empty line and a one-field line must be skipped without ending the search, leaving
        ' only the full card as a hit.
        Mots(Capcalera, "", "Katze", Mot("Katze", "die", "Nom", "gat", "el", 1))
        Assert.Single(Cercar("katz", F.RTot))
        Assert.Single(Cercar("katz", F.RDe))
    End Sub

    <Fact>
    Sub EnterAlCampDeCercaCerca()
        F.TCerca.Text = "sammlung"
        Llanca(F.TCerca, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal({"Nom" & vbTab & "die Sammlung" & vbTab & "la Col·lecció"}, Resultats())
    End Sub

End Class
