<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the program's window as Sub Main creates it, with /targetesconfig.txt pointing at a word
''' list of the test's own. The settings file that was there before is put back afterwards. Every
''' message box shown meanwhile is answered OK and its text kept in Missatges.
''' </summary>
Public MustInherit Class Forma
    Implements IDisposable

    Protected Const Config As String = "/targetesconfig.txt"
    Protected ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Llista As String = Path.Combine(Carpeta, "mots.txt")
    Protected ReadOnly Missatges As New List(Of String)
    Protected F As targetes.targetes2
    Private ReadOnly mConfigAbans As Byte()
    Private WithEvents mRespon As New Timer With {.Interval = 20}

    Sub New()
        Directory.CreateDirectory(Carpeta)
        If File.Exists(Config) Then mConfigAbans = File.ReadAllBytes(Config)
        mRespon.Start()
    End Sub

    ''' <summary>Writes the settings file, then opens and shows the window.</summary>
    Protected Sub Obrir(Optional ByVal Avancar As String = "1", Optional ByVal Retrocedir As String = "5", Optional ByVal Caselles As String = "False,True,False,False")
        Dim lLinies As New List(Of String) From {Llista, Avancar, Retrocedir, "usuari", "secret"}
        lLinies.AddRange(Caselles.Split(","c))
        For lN As Integer = 1 To 5
            lLinies.Add(New Date(2026, 12, lN, 10, 30, 0).ToString())
        Next
        File.WriteAllLines(Config, lLinies)
        F = New targetes.targetes2()
        F.Show()
        Application.DoEvents()
    End Sub

    Protected Sub Mots(ParamArray ByVal Linies As String())
        File.WriteAllLines(Llista, Linies)
    End Sub

    ''' <summary>A card line in the file's column layout: DE, article, category, CA, article, level.</summary>
    Protected Shared Function Mot(ByVal De As String, ByVal ArtDe As String, ByVal Cat As String, ByVal Ca As String, ByVal ArtCa As String, ByVal Nivell As Integer, Optional ByVal NotaDe As String = "", Optional ByVal NotaCa As String = "", Optional ByVal Data As String = "01-12-2026 10:00:00") As String
        Return String.Join(vbTab, De, ArtDe, Cat, Ca, ArtCa, NotaDe, NotaCa, Nivell, "", "", Data, "u")
    End Function

    Protected Const Capcalera As String = "DE" & vbTab & "Art" & vbTab & "Kat." & vbTab & "CA" & vbTab & "Art" & vbTab & "Coment1" & vbTab & "Coment2" & vbTab & "Nivell" & vbTab & vbTab & vbTab & "Data" & vbTab & "Usuari"

    Protected Function Nivells() As String()
        Return Linies().Skip(1).Select(Function(l) l.Split(ControlChars.Tab)(7)).ToArray()
    End Function

    Protected Function Botons() As String()
        Return {F.BNivell1.Text, F.BNivell2.Text, F.BNivell3.Text, F.BNivell4.Text, F.BNivell5.Text}
    End Function

    Protected Function Linies() As String()
        Return File.ReadAllLines(Llista)
    End Function

    ''' <summary>Raises a control's own protected On… event method, as the window system does.</summary>
    Protected Shared Sub Llanca(ByVal Control As Control, ByVal Metode As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Metode, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Control, {Args})
    End Sub

    Private Sub mRespon_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mRespon.Tick
        For Each lForm As Form In Application.OpenForms
            If lForm.GetType().Name = "MessageBoxForm" AndAlso lForm.Visible Then
                Missatges.Add(CStr(lForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(lForm)))
                lForm.DialogResult = DialogResult.OK
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mRespon.Stop()
        If F IsNot Nothing Then F.Dispose()
        If mConfigAbans Is Nothing Then File.Delete(Config) Else File.WriteAllBytes(Config, mConfigAbans)
        Directory.Delete(Carpeta, True)
    End Sub

End Class
