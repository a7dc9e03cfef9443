''' <summary>
''' Tests the word-entry tab: saving a card with the add button or Enter, the synonym button,
''' clearing, undo, and the automatic fill-ins when a field is left or a key is typed. Each test
''' opens a fresh window with Obrir, fills the fields through Omplir, and triggers controls with
''' PerformClick or Llanca. It then checks the list file through Linies, the captured message boxes
''' in Missatges, and the field values through Camps, whose fixed order the assertions index by
''' position.
''' </summary>
Public Class AfegirTests
    Inherits Forma

    ''' <summary>
    ''' Category index 0 reads back as "Nom". With ArticlesINotes, German article index 2 and
    ''' Catalan index 1 are also picked and both notes are filled, which the first test reads back
    ''' as "das", "la", "Heim" and "llar".
    ''' </summary>
    Private Sub Omplir(ByVal De As String, ByVal Ca As String, Optional ByVal ArticlesINotes As Boolean = False)
        F.TextBox1.Text = De
        F.TextBox3.Text = Ca
        F.ListBoxCategoria.SelectedIndex = 0
        If ArticlesINotes Then
            F.ListBoxDE.SelectedIndex = 2 : F.ListBoxCA.SelectedIndex = 1
            F.TextBox2.Text = "Heim" : F.TextBox4.Text = "llar"
        End If
    End Sub

    ''' <summary>
    ''' The order is German word, German article, category, Catalan word, Catalan article, German
    ''' note, Catalan note. Reordering it breaks every Take/Skip slice below.
    ''' </summary>
    Private Function Camps() As String()
        Return {F.TextBox1.Text, F.ListBoxDE.Text, F.ListBoxCategoria.Text, F.TextBox3.Text, F.ListBoxCA.Text, F.TextBox2.Text, F.TextBox4.Text}
    End Function

    <Fact>
    Sub AfegirCreaElFitxerIAfegeixUnaLinia()
        Obrir()
        Omplir(" Haus ", "casa", True)
        F.BAfegir.PerformClick()
        ' With no list file yet, the first add is expected to report exactly one message about
        ' creating it, then write the header and the card.
        Assert.Equal({"Creat fitxer de Base de Dades nou, ja que fitxer encara no existia."}, Missatges)
        Assert.Equal(Capcalera, Linies()(0))
        Dim lCamps = Linies()(1).Split(ControlChars.Tab)
        ' Column 10 is the save time, which differs on every run, so it is cut out here and
        ' checked on its own. The expected values show the German word trimmed and the level set
        ' to 1.
        Assert.Equal({"Haus", "das", "Nom", "casa", "la", "Heim", "llar", "1", "", "", "usuari"}, lCamps.Take(10).Concat(lCamps.Skip(11)))
        ' The time must parse as dd-MM-yyyy HH:mm:ss and fall within the last minute.
        Assert.InRange(Date.ParseExact(lCamps(10), "dd-MM-yyyy HH:mm:ss", Nothing), Now.AddMinutes(-1), Now)
        Assert.Equal("Nova entrada guardada", F.Label1.Text)
        Assert.Equal({"", "", "", "", "", "", ""}, Camps())

        Omplir("Katze", "gat")
        F.BAfegir.PerformClick()
        ' The second add appends to the existing file (header plus two cards) and raises no
        ' further message.
        Assert.Equal(3, Linies().Length)
        Assert.Single(Missatges)
    End Sub

    <Fact>
    Sub SenseMotOCategoriaNoEscriuRes()
        Obrir()
        ' A Catalan word made only of spaces counts as missing.
        Omplir("Haus", "   ")
        F.BAfegir.PerformClick()
        Assert.Equal("No guardat: Falten camps", F.Label1.Text)
        ' Clearing the label keeps the second check from passing on the first result.
        F.Label1.Text = ""
        Omplir("Haus", "casa")
        F.ListBoxCategoria.SelectedIndex = -1
        F.BAfegir.PerformClick()
        Assert.Equal("No guardat: Falten camps", F.Label1.Text)
        ' Neither refusal may create the list file.
        Assert.False(File.Exists(Llista))
    End Sub

    <Fact>
    Sub EnterAlCampEscritDarrerGuarda()
        Obrir()
        Mots(Capcalera)
        Omplir("Haus", "casa")
        Llanca(F.TextBox3, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Single(Linies())
        Llanca(F.TextBox1, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal(2, Linies().Length)
        F.CheckBox3.Checked = True
        Omplir("Katze", "gat")
        Llanca(F.TextBox1, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal(2, Linies().Length)
        Llanca(F.TextBox3, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal(3, Linies().Length)
    End Sub

    ''' <summary>Types a text into a field and leaves it.</summary>
    Private Sub Deixar(ByVal Camp As TextBox, ByVal Text As String)
        Camp.Text = Text
        ' Calling OnLostFocus through Llanca runs the form's leave handling without moving the
        ' keyboard focus.
        Llanca(Camp, "OnLostFocus", EventArgs.Empty)
    End Sub

    <Fact>
    Sub DeixarElCampDeTreuLArticleIDiuLaCategoria()
        Obrir()
        Deixar(F.TextBox1, "e katze")
        ' The leading "e " becomes the article "die", and the word is capitalised and marked as a
        ' noun.
        Assert.Equal({"Katze", "die", "Nom"}, Camps().Take(3))
        Deixar(F.TextBox1, "r hund")
        ' With an article and a category already chosen by the previous step, the typed text is
        ' expected to stay as it is.
        Assert.Equal("r hund", F.TextBox1.Text)
        F.ListBoxCategoria.SelectedIndex = -1 : F.ListBoxDE.SelectedIndex = -1
        Deixar(F.TextBox1, "laufen")
        ' With both selections cleared, "laufen" is expected to set Verb and leave the article
        ' empty.
        Assert.Equal({"laufen", "", "Verb"}, Camps().Take(3))
    End Sub

    <Fact>
    Sub DeixarElCampCaTreuLArticleIDiuVerb()
        Obrir()
        Deixar(F.TextBox3, "la casa")
        ' The Catalan article is split off, but unlike the German side no category is set.
        Assert.Equal({"", "casa", "la"}, Camps().Skip(2).Take(3))
        Deixar(F.TextBox3, "cantar")
        Assert.Equal("Verb", F.ListBoxCategoria.Text)
        F.ListBoxCategoria.SelectedIndex = 2
        Deixar(F.TextBox3, "partir")
        ' A category already chosen (index 2, "Adj") is kept instead of being replaced by the
        ' guess for "partir".
        Assert.Equal("Adj", F.ListBoxCategoria.Text)
    End Sub

    <Fact>
    Sub LaPrimeraTeclaDUnNomVaEnMajuscula()
        Obrir()
        Dim lTecla As New KeyPressEventArgs("k"c)
        Llanca(F.TextBox1, "OnKeyPress", lTecla)
        ' With no category chosen, the key is left to the text box.
        Assert.False(lTecla.Handled)
        F.ListBoxCategoria.SelectedIndex = 0
        Llanca(F.TextBox1, "OnKeyPress", lTecla)
        ' The same args object is reused; for a noun the form marks it handled and writes the
        ' capital itself.
        Assert.True(lTecla.Handled)
        Assert.Equal("K", F.TextBox1.Text)
        lTecla = New KeyPressEventArgs("a"c)
        Llanca(F.TextBox1, "OnKeyPress", lTecla)
        Assert.False(lTecla.Handled)
        ' With text already present the key passes through unchanged. Raising OnKeyPress directly
        ' inserts no character, so the text stays "K".
        Assert.Equal("K", F.TextBox1.Text)
    End Sub

    <Fact>
    Sub UnArticleTriaNomIUnaAltraCategoriaEsborraElsArticles()
        Obrir()
        F.ListBoxDE.SelectedIndex = 0
        Llanca(F.ListBoxDE, "OnClick", EventArgs.Empty)
        Assert.Equal("Nom", F.ListBoxCategoria.Text)
        F.ListBoxCategoria.SelectedIndex = -1
        F.ListBoxCA.SelectedIndex = 1
        Llanca(F.ListBoxCA, "OnClick", EventArgs.Empty)
        Assert.Equal("Nom", F.ListBoxCategoria.Text)
        F.ListBoxCategoria.SelectedIndex = 1
        Llanca(F.ListBoxCategoria, "OnClick", EventArgs.Empty)
        ' Choosing a category other than Nom clears both article selections.
        Assert.Equal({-1, -1}, {F.ListBoxDE.SelectedIndex, F.ListBoxCA.SelectedIndex})
    End Sub

    <Fact>
    Sub SinonimGuardaIConservaElMotEscritPrimer()
        Obrir()
        Mots(Capcalera)
        Omplir("Katze", "gat")
        F.BAfegirSinonim.PerformClick()
        Assert.StartsWith("Katze" & vbTab, Linies()(1))
        ' With CheckBox3 unchecked, the Catalan field is on top, so the Catalan word and the
        ' category are kept for the next synonym and the German side is cleared.
        Assert.Equal({"", "", "Nom", "gat"}, Camps().Take(4))
        F.CheckBox3.Checked = True
        Omplir("Kater", "mascle")
        F.BAfegirSinonim.PerformClick()
        Assert.Equal(3, Linies().Length)
        ' With CheckBox3 checked, the German field comes first, so "Kater" is kept and "mascle" is
        ' cleared.
        Assert.Equal({"Kater", "", "Nom", ""}, Camps().Take(4))
    End Sub

    <Fact>
    Sub BorrarBuidaElsCamps()
        Obrir()
        Omplir("Haus", "casa", True)
        F.BBorrar.PerformClick()
        Assert.Equal({"", "", "", "", "", "", ""}, Camps())
    End Sub

    <Fact>
    Sub DesferTornaLaDarreraLiniaAlsCamps()
        Obrir()
        Dim lPrimera = Mot("Haus", "das", "Nom", "casa", "la", 1)
        Mots(Capcalera, lPrimera, Mot("Katze", "die", "Nom", "gat", "el", 1, "Tier", "animal"))
        F.BDesfer.PerformClick()
        Assert.Equal({Capcalera, lPrimera}, Linies())
        Assert.Equal(3, File.ReadAllLines(Llista & ".tmp2.txt").Length)
        Assert.Equal({"Katze", "die", "Nom", "gat", "el", "Tier", "animal"}, Camps())
        Assert.Equal("Entrada recuperada", F.Label1.Text)
        ' "die" maps to German index 1 and "el" to Catalan index 0.
        Assert.Equal({1, 0}, {F.ListBoxDE.SelectedIndex, F.ListBoxCA.SelectedIndex})
        F.BBorrar.PerformClick()
        Omplir("gut", "bo")
        F.BAfegir.PerformClick()
        ' Columns 1 and 4 hold the articles. A card added after undo and clear must not inherit
        ' the recovered article selections.
        Assert.Equal({"", ""}, Linies()(2).Split(ControlChars.Tab).Where(Function(c, i) i = 1 Or i = 4))
    End Sub

    <Fact>
    Sub DesferSenseLiniesAvisa()
        Obrir()
        ' Mots with no arguments leaves an empty file, so there is no last card to recover.
        Mots()
        F.BDesfer.PerformClick()
        Assert.Equal({"No es pot recuperar l'ultima targeta enregistrada"}, Missatges)
    End Sub

End Class
