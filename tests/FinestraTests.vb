''' <summary>
''' Checks that a new window opens visible, without a message, with six tabs in the order the other
''' tests' SelectedIndex values rely on.
''' </summary>
Public Class FinestraTests
    Inherits Forma

    <Fact>
    Sub LaFinestraTeLesSisPestanyes()
        Obrir()
        Assert.True(F.Visible)
        Dim lNoms As New List(Of String)
        For Each lPagina As TabPage In F.TabControl1.TabPages
            lNoms.Add(lPagina.Text)
        Next
        Assert.Equal({"Afegir", "Llistat", "Config", "Estat", "Memoria", "Cerca"}, lNoms)
        Assert.Empty(Missatges)
    End Sub

End Class
