''' <summary>
''' Tests that menu items and buttons switch tabs and turn the input panel on or off. Estat disables
''' it, and Cerca enables it. The entry tab resets Label1's prompt.
''' </summary>
Public Class NavegacioTests
    Inherits Forma

    <Fact>
    Sub ElsMenusIElsBotonsObrenLesPestanyes()
        Obrir()
        Mots(Capcalera)
        F.MenuItem6.PerformClick()
        Assert.Equal(3, F.TabControl1.SelectedIndex)
        Assert.False(F.InputPanelEscriure.Enabled)
        F.MenuItem7.PerformClick()
        Assert.Equal(5, F.TabControl1.SelectedIndex)
        Assert.True(F.InputPanelEscriure.Enabled)
        F.MenuItem5.PerformClick()
        Assert.Equal(0, F.TabControl1.SelectedIndex)
        Assert.Equal("Introduiu nova entrada", F.Label1.Text)
        F.Button3.PerformClick()
        Assert.Equal(3, F.TabControl1.SelectedIndex)
        F.TabControl1.SelectedIndex = 0
        F.Button5.PerformClick()
        Assert.Equal(5, F.TabControl1.SelectedIndex)
        F.MenuItem4.PerformClick()
        ' MenuItem4 shows exactly one message box, the program's credits.
        Assert.Single(Missatges)
        Assert.StartsWith("Programa desarrollat per", Missatges(0))
    End Sub

End Class
