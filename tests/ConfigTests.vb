''' <summary>
''' Tests how the window reads, shows and saves the settings file that Obrir writes: five text
''' values, four check-box flags and five times. It also covers how check boxes move the entry
''' fields and panels, and how the Llistat tab loads and saves the raw list. Config0a4 and Caselles
''' read the settings controls of any window, so a second window can be compared with the first.
''' </summary>
Public Class ConfigTests
    Inherits Forma

    Private Function Config0a4(ByVal Forma As targetes.targetes2) As String()
        Return {Forma.TextBoxConfig0.Text, Forma.TextBoxConfig1.Text, Forma.TextBoxConfig2.Text, Forma.TextBoxConfig3.Text, Forma.TextBoxConfig4.Text}
    End Function

    Private Function Caselles(ByVal Forma As targetes.targetes2) As Boolean()
        Return {Forma.CheckBox1.Checked, Forma.CheckBox2.Checked, Forma.CheckBox3.Checked, Forma.CheckBox4.Checked}
    End Function

    <Fact>
    Sub EnObrirLlegeixLaConfiguracio()
        Obrir("2", "3", "True,False,True,True")
        Assert.Equal({Llista, "2", "3", "usuari", "secret"}, Config0a4(F))
        Assert.Equal({True, False, True, True}, Caselles(F))
        ' CheckBox3 puts TextBox1 (8) above TextBox3 (88). CheckBox4 puts Panel2 (15) above Panel1
        ' (104).
        Assert.Equal({8, 88, 15, 104}, {F.TextBox1.Top, F.TextBox3.Top, F.Panel2.Top, F.Panel1.Top})
        Dim lDies = (Now - New Date(2026, 12, 1, 10, 30, 0)).Days
        ' Each LData label shows the days since its stored time in parentheses, then the time. The
        ' fifth time is four days after the first, so it shows four fewer days.
        Assert.Equal("(" & lDies & ") 1-12-26 10:30", F.LData1.Text)
        Assert.Equal("(" & (lDies - 4) & ") 5-12-26 10:30", F.LData5.Text)
        Assert.Empty(Missatges)
    End Sub

    <Fact>
    Sub SenseConfiguracioAvisaIPosaLesDatesAAra()
        File.Delete(Config)
        ' The window is built directly, because Obrir would write the settings file first.
        F = New targetes.targetes2()
        F.Show()
        Assert.Equal({"No existeix encara cap configuració. A la pestanya Configuració establiu els paràmetres de configuració i cliqueu a guardar."}, Missatges)
        Assert.Equal("/totmarti.txt", F.TextBoxConfig0.Text)
        ' Without settings, the times are expected to default to now, giving zero days.
        Assert.StartsWith("(0) " & Format(Now, "d-M-yy"), F.LData3.Text)
    End Sub

    <Fact>
    Sub GuardarConfigEsLlegeixALaFinestraSeguent()
        Obrir()
        F.TextBoxConfig1.Text = "2"
        F.TextBoxConfig3.Text = "anna"
        F.CheckBox1.Checked = True
        F.CheckBox4.Checked = True
        F.TabControl1.SelectedIndex = 2
        ' Button2 on tab 2 saves; the second window shows what was written.
        F.Button2.PerformClick()
        ' Using disposes the second window, since Dispose in Forma only disposes F.
        Using lSegona As New targetes.targetes2()
            lSegona.Show()
            Assert.Equal({Llista, "2", "5", "anna", "secret"}, Config0a4(lSegona))
            ' Starting from False,True,False,False, setting boxes 1 and 4 gives
            ' True,True,False,True. LData3 proves the saved file kept the stored times.
            Assert.Equal({True, True, False, True}, Caselles(lSegona))
            Assert.Equal("(" & (Now - New Date(2026, 12, 3, 10, 30, 0)).Days & ") 3-12-26 10:30", lSegona.LData3.Text)
        End Using
    End Sub

    <Fact>
    Sub LesCasellesMouenElsCampsIElsPanells()
        Obrir()
        Mots(Capcalera, Mot("Haus", "das", "Nom", "casa", "la", 1))
        F.CheckBox3.Checked = True
        Assert.Equal({8, 8, 88, 88}, {F.TextBox1.Top, F.ListBoxDE.Top, F.TextBox3.Top, F.ListBoxCA.Top})
        F.CheckBox3.Checked = False
        Assert.Equal({88, 88, 8, 8}, {F.TextBox1.Top, F.ListBoxDE.Top, F.TextBox3.Top, F.ListBoxCA.Top})
        F.CheckBox4.Checked = True
        Assert.Equal({15, 15, 104, 104}, {F.Panel2.Top, F.Panel3.Top, F.Panel1.Top, F.Panel4.Top})
        F.CheckBox4.Checked = False
        ' Unchecking is not a plain mirror: Panel2 lands at 103 and Panel1 at 16, not at 104 and
        ' 15.
        Assert.Equal({103, 103, 16, 16}, {F.Panel2.Top, F.Panel3.Top, F.Panel1.Top, F.Panel4.Top})
        F.TabControl1.SelectedIndex = 4
        Assert.Equal({True, False}, {F.Panel3.Visible, F.Panel4.Visible})
        F.CheckBox1.Checked = True
        F.CheckBox2.Checked = False
        ' On tab 4, box 1 on and box 2 off show Panel4 instead of Panel3.
        Assert.Equal({False, True}, {F.Panel3.Visible, F.Panel4.Visible})
    End Sub

    <Fact>
    Sub LlistatCarregaIGuardaElText()
        Obrir()
        F.TabControl1.SelectedIndex = 1
        F.Button1.PerformClick()
        ' Loading before the list exists gives one error message.
        Assert.Equal({"Error: No es pot carregar el fitxer de base de dades."}, Missatges)
        Mots(Capcalera, Mot("Haus", "das", "Nom", "casa", "la", 1))
        F.Button1.PerformClick()
        Assert.Equal(File.ReadAllText(Llista), F.TextBoxLlistat.Text)
        F.TextBoxLlistat.Text = Capcalera
        F.BGuardar.PerformClick()
        ' Saving asks for confirmation first. Forma's timer answers OK, so the edited text is
        ' written back.
        Assert.Equal("Guardar Canvis segur?", Missatges(1))
        Assert.Equal(Capcalera, File.ReadAllText(Llista))
    End Sub

End Class
