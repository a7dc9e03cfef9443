' Runs a Windows CE vocabulary trainer that keeps German and Catalan word pairs in a tab-separated
' text file. One form handles adding entries, editing the raw file, searching it, and drilling the
' entries as flashcards sorted into levels 1 to 5. Each record holds the German word and article,
' a category, the Catalan word and article, two comments, the level in column 7, a timestamp in
' column 10 and the user in column 11. Every reader splits lines on tabs and treats a missing or
' non-numeric level as 0. The drill walks cards of one level by their 1-based position among that
' level's lines, groups neighbouring lines that share a word as alternatives, and moves whole
' groups between levels by rewriting the file through a temporary copy.
Imports System.IO
Imports Microsoft.WindowsCE.Forms

Public Class targetes2

    ''' <summary>
    ''' Level currently being drilled, from 1 to 5. It is used as the index into gTargetaActual and
    ''' gTargetesTotal.
    ''' </summary>
    Private gNivell As Integer = 1
    ''' <summary>
    ''' Number of extra same-level lines shown with the current card as alternatives. SeguentTargeta
    ''' sets it, and Modificar, BSeguent and the answer handlers read it to process or step over the
    ''' whole group.
    ''' </summary>
    Private gNAlternatives As Long = 0
    ''' <summary>
    ''' 1-based position of the current card among the lines of each level, indexed by level, with
    ''' element 0 unused. Each level keeps its own position while the form lives, so going back to a
    ''' level resumes where it stopped.
    ''' </summary>
    Private gTargetaActual() As Long = {1, 1, 1, 1, 1, 1}
    ''' <summary>
    ''' Number of lines per level, indexed 1 to 5 with element 0 unused. The level page recounts it
    ''' from the file, and Modificar adjusts it as cards change level.
    ''' </summary>
    Private gTargetesTotal() As Long = {0, 0, 0, 0, 0, 0}
    ''' <summary>
    ''' Last time each level was started: index 0 holds level 1 and index 4 holds level 5. The sixth
    ''' element is never written or read.
    ''' </summary>
    Private gDataNivell(5) As Date

#Region "Run"
    ''' <summary>
    ''' Entry point: runs the form's message loop until the form closes or Application.Exit is
    ''' called.
    ''' </summary>
    Shared Sub Main()
        Application.Run(New targetes2())
    End Sub
#End Region

#Region "Form"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Form 1 Programació"

    ''' <summary>
    ''' Enter in the German box saves only when German is the second field of the entry order
    ''' (CheckBox3 unchecked); in either case focus then goes to the Catalan box. Unlike BAfegir,
    ''' this path does not trim the words before checking them.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then
            If CheckBox3.Checked = False Then
                If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
                    Guardar()
                    EsborrarCamps()
                End If
            End If
            TextBox3.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter in the Catalan box saves only when Catalan is the second field of the order (CheckBox3
    ''' checked); in either case focus then goes back to the German box.
    ''' </summary>
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        If e.KeyCode = Keys.Enter Then
            If CheckBox3.Checked = True Then
                If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
                    Guardar()
                    EsborrarCamps()
                End If
            End If
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Appends the entry fields as one tab-separated record to the data file named in
    ''' TextBoxConfig0, first creating the file with a header line if it is absent. New records
    ''' always get level 1 in column 7, empty columns 8 and 9 and the time in column 10, so they
    ''' join the first drill level. The header's column 7 is text, which Val reads as 0, so counting
    ''' and drilling skip it.
    ''' </summary>
    Private Sub Guardar()
        ' Turns the soft input panel off; the GotFocus handlers of the text boxes turn it back on.
        InputPanelEscriure.Enabled = False
        Dim lWriter As StreamWriter
        Dim lFileDadesNom As String = TextBoxConfig0.Text
        If Not File.Exists(lFileDadesNom) Then
            lWriter = File.CreateText(lFileDadesNom)
            ' Column layout that every reader relies on: index 7 is the level, 10 the date and 11
            ' the user. The two empty columns keep those indices in place.
            lWriter.WriteLine("DE" & vbTab & "Art" & vbTab & "Kat." & vbTab & "CA" & vbTab & "Art" & vbTab & "Coment1" & vbTab & "Coment2" & vbTab & "Nivell" & vbTab & vbTab & vbTab & "Data" & vbTab & "Usuari")
            lWriter.Flush()
            lWriter.Close()
            MsgBox("Creat fitxer de Base de Dades nou, ja que fitxer encara no existia.", , "Fitxer creat:")
        End If
        lWriter = File.AppendText(lFileDadesNom)
        ' The timestamp is day-month-year hour:minute:second with two-digit padding; Format with
        ' "00" leaves a four-digit year unchanged. The user name from the settings goes in the
        ' last column.
        lWriter.WriteLine(TextBox1.Text & vbTab & ListBoxDE.Text & vbTab & ListBoxCategoria.Text & vbTab & TextBox3.Text & vbTab & ListBoxCA.Text & vbTab & TextBox2.Text & vbTab & TextBox4.Text & vbTab & "1" & vbTab & vbTab & vbTab & Format(Now.Day, "00") & "-" & Format(Month(Now), "00") & "-" & Format(Year(Now), "00") & " " & Format(Hour(Now), "00") & ":" & Format(Minute(Now), "00") & ":" & Format(Second(Now), "00") & vbTab & TextBoxConfig3.Text)
        lWriter.Flush()
        lWriter.Close()
        Label1.Text = "Nova entrada guardada"
    End Sub

    ''' <summary>
    ''' Clears both sides of the entry form and all three list selections. Resetting the category
    ''' lets the LostFocus guesses apply again to the next word.
    ''' </summary>
    Private Sub EsborrarCamps()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        ListBoxCA.SelectedIndex = -1
        ListBoxDE.SelectedIndex = -1
        ListBoxCategoria.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Trims both words, then saves only when both words are present and a category is chosen.
    ''' Either way, focus returns to the field that comes first in the current entry order.
    ''' </summary>
    Private Sub BAfegir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAfegir.Click
        TextBox1.Text = Trim(TextBox1.Text)
        TextBox3.Text = Trim(TextBox3.Text)
        If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
            Guardar()
            EsborrarCamps()
            If CheckBox3.Checked = True Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        Else
            Beep()
            Label1.Text = "No guardat: Falten camps"
            If CheckBox3.Checked = True Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        End If
    End Sub

#End Region

#Region "Form 2 Llistat de paraules. Carregar, modificar i desar."

    ''' <summary>
    ''' Loads the whole data file into the editing box. Any failure to open or read it, such as a
    ''' missing file, shows the error message instead.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim lFile As StreamReader
            lFile = File.OpenText(TextBoxConfig0.Text)
            TextBoxLlistat.Text = ""
            TextBoxLlistat.Text = lFile.ReadToEnd
            lFile.Close()
        Catch ex As Exception
            Beep() : MsgBox("Error: No es pot carregar el fitxer de base de dades.")
        End Try
    End Sub

#End Region

#Region "Form 3 Parametres "

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Saves the current settings and level dates to the config file.
        GuardarConfig()
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        ' Turns the soft input panel on whenever a box that needs typing gets focus.
        InputPanelEscriure.Enabled = True
    End Sub

#End Region

#Region "Form Otros"


    Private Sub BGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGuardar.Click
        ' After confirmation, replaces the data file with the editing box contents, creating the
        ' file if needed. Edits must keep the tab layout, because every reader splits on tabs and
        ' takes the level from column 7.
        If MsgBox("Guardar Canvis segur?", MsgBoxStyle.OkCancel, "Guardar:") = MsgBoxResult.Ok Then
            Dim lWriter As StreamWriter
            lWriter = File.CreateText(TextBoxConfig0.Text)
            lWriter.Write(TextBoxLlistat.Text)
            lWriter.Flush()
            lWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' When the German word loses focus with no category chosen, a leading article shorthand
    ''' becomes a ListBoxDE selection and is stripped, and the first letter is capitalised. For
    ''' example, "e katze" selects index 1 and becomes "Katze", and "der hund" selects index 0 and
    ''' becomes "Hund".
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        If TextBox1.Text <> "" And ListBoxCategoria.SelectedIndex < 0 Then
            If Mid(TextBox1.Text, 1, 2) = "r " Then
                ListBoxDE.SelectedIndex = 0
                TextBox1.Text = UCase(Mid(TextBox1.Text, 3, 1)) & Mid(TextBox1.Text, 4)
            ElseIf Mid(TextBox1.Text, 1, 2) = "e " Then
                ListBoxDE.SelectedIndex = 1
                TextBox1.Text = UCase(Mid(TextBox1.Text, 3, 1)) & Mid(TextBox1.Text, 4)
            ElseIf Mid(TextBox1.Text, 1, 2) = "s " Then
                ListBoxDE.SelectedIndex = 2
                TextBox1.Text = UCase(Mid(TextBox1.Text, 3, 1)) & Mid(TextBox1.Text, 4)
            ElseIf Mid(TextBox1.Text, 1, 3) = "pl " Then
                ListBoxDE.SelectedIndex = 3
                TextBox1.Text = UCase(Mid(TextBox1.Text, 4, 1)) & Mid(TextBox1.Text, 5)
            ElseIf Mid(TextBox1.Text, 1, 4) = "der " Then
                ListBoxDE.SelectedIndex = 0
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)
            ElseIf Mid(TextBox1.Text, 1, 4) = "die " Then
                ListBoxDE.SelectedIndex = 1
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)
            ElseIf Mid(TextBox1.Text, 1, 4) = "das " Then
                ListBoxDE.SelectedIndex = 2
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)
            ElseIf Mid(TextBox1.Text, 1, 4) = "pl. " Then
                ListBoxDE.SelectedIndex = 3
                TextBox1.Text = UCase(Mid(TextBox1.Text, 5, 1)) & Mid(TextBox1.Text, 6)
            End If

            ' A first character equal to its own upper case selects category 0; this also holds
            ' for digits and punctuation. Otherwise, a word of two or more characters ending in
            ' "en" selects category 1. After an article prefix the word has just been capitalised,
            ' so it always lands in category 0.
            If Mid(TextBox1.Text, 1, 1) = UCase(Mid(TextBox1.Text, 1, 1)) Then
                ListBoxCategoria.SelectedIndex = 0
            ElseIf Len(TextBox1.Text) > 1 AndAlso Mid(TextBox1.Text, Len(TextBox1.Text) - 1, 2) = "en" Then
                ListBoxCategoria.SelectedIndex = 1
            End If
        End If
    End Sub

    Private Sub ListBoxDE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxDE.Click
        ' Picking an article implies category 0. Focus then goes to the word box if it is still
        ' empty, otherwise on to the German comment.
        If ListBoxDE.SelectedIndex >= 0 Then
            ListBoxCategoria.SelectedIndex = 0
        End If
        If TextBox1.Text = "" Then
            TextBox1.Focus()
        Else
            TextBox2.Focus()
        End If
    End Sub

    Private Sub ListBoxCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCA.Click
        ' Same rule for the Catalan side: an article implies category 0, then focus goes to the
        ' Catalan word or its comment.
        If ListBoxCA.SelectedIndex >= 0 Then
            ListBoxCategoria.SelectedIndex = 0
        End If
        If TextBox3.Text = "" Then
            TextBox3.Focus()
        Else
            TextBox4.Focus()
        End If
    End Sub

    Private Sub ListBoxCategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCategoria.Click
        ' Any category other than index 0 clears both article selections, so articles stay only on
        ' category 0 entries. Focus then moves to the first field of the current entry order.
        If ListBoxCategoria.SelectedIndex > 0 Then
            ListBoxDE.SelectedIndex = -1
            ListBoxCA.SelectedIndex = -1
        End If
        If CheckBox3.Checked = True Then
            TextBox3.Focus()
        Else
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        InputPanelEscriure.Enabled = True
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        InputPanelEscriure.Enabled = True
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        InputPanelEscriure.Enabled = True
    End Sub

    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        ' Clears the form without saving and refocuses the first field of the current entry order.
        EsborrarCamps()
        If CheckBox3.Checked = True Then
            TextBox1.Focus()
        Else
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TabPage4_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.EnabledChanged

    End Sub

    Private Sub TabPage4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.GotFocus

    End Sub

    Private Sub TabPage4_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Disposed

    End Sub

    Private Sub TabPage4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TabPage4.Validating

    End Sub

    ''' <summary>
    ''' Tab changes drive most behaviour: index 3 recounts the levels, 4 shows a card, 0 prepares
    ''' entry and 5 prepares search. Setting SelectedIndex elsewhere in the form raises this handler
    ''' whenever the index actually changes.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 3 Then
            InputPanelEscriure.Enabled = False
            '3 NIVELL: Total entrades :
            gTargetesTotal(0) = 0
            gTargetesTotal(1) = 0
            gTargetesTotal(2) = 0
            gTargetesTotal(3) = 0
            gTargetesTotal(4) = 0
            gTargetesTotal(5) = 0
            Dim lNivellLinia As Long
            Try
                Dim lText As String
                Dim lFile As StreamReader = File.OpenText(TextBoxConfig0.Text)
                Do While lFile.Peek >= 0 'Si el num de bytes a llegir es major que zero.
                    lText = lFile.ReadLine
                    Try
                        ' A line with fewer than eight fields throws on the index and counts as
                        ' level 0, as does a non-numeric level through Val; level 0 lines are left
                        ' out of every total. For example, a line with 3 in column 7 adds one to
                        ' gTargetesTotal(3).
                        lNivellLinia = Val(Split(lText, vbTab)(7))
                    Catch ex As Exception
                        lNivellLinia = 0
                    End Try
                    If lNivellLinia > 0 Then gTargetesTotal(lNivellLinia) += 1
                Loop
                lFile.Close()
            Catch ex As Exception
                ' A missing or unreadable data file leaves all totals at zero, so every level
                ' button shows 0.
                Beep()
                MsgBox("Error amb el fitxer de la base de dades de paraules. Creeu un llistat de paraules abans d'iniciar el test.")
            End Try
            BNivell1.Text = gTargetesTotal(1)
            BNivell2.Text = gTargetesTotal(2)
            BNivell3.Text = gTargetesTotal(3)
            BNivell4.Text = gTargetesTotal(4)
            BNivell5.Text = gTargetesTotal(5)
        End If
        If TabControl1.SelectedIndex = 4 Then
            InputPanelEscriure.Enabled = False
            ' Adds the alternative count left over from the last card shown, then loads the card
            ' at the current level's stored position.
            gTargetaActual(gNivell) += gNAlternatives
            SeguentTargeta()
        End If
        If TabControl1.SelectedIndex = 0 Then
            ' Entry tab: resets the status text and focuses the first field of the current order.
            Label1.Text = "Introduiu nova entrada"
            If CheckBox3.Checked = True Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        End If
        If TabControl1.SelectedIndex = 5 Then
            InputPanelEscriure.Enabled = True
            TCerca.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes the settings one per line, in exactly the order the Load handler reads them back:
    ''' five text boxes, four check boxes as True/False, then the five level dates. Dates use the
    ''' default Date-to-string conversion and are read back with CDate, so both sides depend on the
    ''' same culture.
    ''' </summary>
    Private Sub GuardarConfig()
        Dim lFile As StreamWriter
        lFile = File.CreateText("/targetesconfig.txt")
        lFile.WriteLine(TextBoxConfig0.Text)
        lFile.WriteLine(TextBoxConfig1.Text)
        lFile.WriteLine(TextBoxConfig2.Text)
        lFile.WriteLine(TextBoxConfig3.Text)
        lFile.WriteLine(TextBoxConfig4.Text)
        lFile.WriteLine(CheckBox1.Checked)
        lFile.WriteLine(CheckBox2.Checked)
        lFile.WriteLine(CheckBox3.Checked)
        lFile.WriteLine(CheckBox4.Checked)
        For lN As Integer = 0 To 4
            lFile.WriteLine(gDataNivell(lN))
        Next
        lFile.Flush()
        lFile.Close()
    End Sub

    Private Sub BSeguent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSeguent.Click
        ' Skips the current card together with its alternatives. For example, a card at position 2
        ' with one alternative moves on to 2 + 1 + 1 = 4. SeguentTargeta wraps a position past the
        ' end back to 1.
        If gTargetesTotal(gNivell) > 0 Then
            gTargetaActual(gNivell) += 1
            gTargetaActual(gNivell) += gNAlternatives
            SeguentTargeta()
        End If
    End Sub

    ''' <summary>
    ''' Reads the data file from the start until it reaches the card at gTargetaActual(gNivell)
    ''' among lines of the current level. It then keeps reading for following lines of that level
    ''' that share the card's German or Catalan word, and lists them as alternatives. Lines of other
    ''' levels are passed over in both scans. Finally it fills both card sides, the date, the level
    ''' and the status text, and covers the answers again unless the settings keep them open.
    ''' </summary>
    Private Sub SeguentTargeta()
        Dim lAlternativesDe As String = ""
        Dim lAlternativesCa As String = ""
        If gTargetesTotal(gNivell) > 0 Then
            Dim lNivellLinia As Long
            ' Reset before the scan so the count reflects only the card about to be shown.
            gNAlternatives = 0
            Dim lSplit1() As String
            Dim lSplit2() As String
            ' Positions below 1 are clamped to the first card.
            If gTargetaActual(gNivell) <= 0 Then gTargetaActual(gNivell) = 1
            Dim lFile As StreamReader
            lFile = File.OpenText(TextBoxConfig0.Text)
            Dim lText As String
            lNivellLinia = 0
            Dim lContador As Long = 0
            ' Stops on the line that brings lContador up to the wanted position, so lSplit1 holds
            ' that card. If the file ends first, lContador stays below the position and the wrap
            ' branch below runs.
            Do While (lFile.Peek >= 0 And lContador < gTargetaActual(gNivell))
                lText = lFile.ReadLine
                lSplit1 = Split(lText, vbTab)
                Try
                    lNivellLinia = Val(lSplit1(7))
                Catch ex As Exception
                    lNivellLinia = 0
                End Try
                If lNivellLinia = gNivell Then lContador += 1
            Loop
            Do While lFile.Peek >= 0
                lText = lFile.ReadLine
                lSplit2 = Split(lText, vbTab)
                Try
                    lNivellLinia = Val(lSplit2(7))
                Catch ex As Exception
                    lNivellLinia = 0
                End Try
                If lNivellLinia = gNivell Then
                    ' A following line with the same German word (ignoring case and outer spaces)
                    ' adds its Catalan translation as "|article word". Otherwise, a line with the
                    ' same Catalan word adds its German form. For example, card Bank/el banc
                    ' followed by a same-level line Bank/el seient gives the Catalan text "el
                    ' banc|el seient" and gNAlternatives 1.
                    If LCase(Trim(lSplit2(0))) = LCase(Trim(lSplit1(0))) Then
                        lAlternativesCa &= "|"
                        lSplit2(4) = LTrim(lSplit2(4))
                        lAlternativesCa &= lSplit2(4) & " "
                        lAlternativesCa &= lSplit2(3)
                        gNAlternatives += 1
                    ElseIf LCase(Trim(lSplit2(3))) = LCase(Trim(lSplit1(3))) Then
                        lAlternativesDe &= "|"
                        lSplit2(1) = LTrim(lSplit2(1))
                        lAlternativesDe &= lSplit2(1) & " "
                        lAlternativesDe &= lSplit2(0)
                        gNAlternatives += 1
                    Else
                        ' The first same-level line that matches neither word ends the group.
                        ' Alternatives must therefore follow the card directly among lines of its
                        ' level; lines of other levels in between don't break the group.
                        Exit Do
                    End If
                End If
            Loop
            lFile.Close()
            ' True only when the wanted position exists; lSplit1 then holds that card's fields.
            If lContador = gTargetaActual(gNivell) Then 'OK Fitxer no vuit
                ' The German side (article, word, then the German alternatives) goes to LMot2,
                ' with column 5 as its comment. The Catalan side goes to LMot1, with the category
                ' and column 6 as its comment.
                LMot2Mostrar(lSplit1(1) & " " & lSplit1(0) & lAlternativesDe)
                LMot1Mostrar(lSplit1(4) & " " & lSplit1(3) & lAlternativesCa)
                LCom2.Text = lSplit1(5)
                LCom1.Text = lSplit1(2) & " " & lSplit1(6)
                ' The German panel's background follows the article. Any other value, including an
                ' empty article, takes the Catalan panel's colour.
                Select Case LCase(Trim(lSplit1(1)))
                    Case "der" : Panel2.BackColor = Color.FromArgb(192, 255, 255)
                    Case "die" : Panel2.BackColor = Color.FromArgb(255, 192, 255)
                    Case "das" : Panel2.BackColor = Color.FromArgb(128, 255, 128)
                    Case "pl." : Panel2.BackColor = Color.White
                    Case Else : Panel2.BackColor = Panel1.BackColor
                End Select

                ' Weekday abbreviations indexed by Weekday(..., vbSunday) - 1, which runs from 0
                ' for Sunday to 6 for Saturday.
                Dim lSetmana() = {"dmg", "dll", "dma", "dmc", "djo", "dve", "dsa"}
                Dim lDataTargeta As Date
                ' Column 10 is converted to a Date. An empty or unparsable value, or a line
                ' without that column, shows "-" in place of the weekday.
                Try
                    lDataTargeta = lSplit1(10)
                    LData.Text = lSetmana(Weekday(lDataTargeta, vbSunday) - 1)
                Catch ex As Exception
                    LData.Text = "-"
                End Try
                Try
                    ' The stored date text is appended as it is; a missing column appends "-".
                    LData.Text &= " " & lSplit1(10)
                Catch ex As Exception
                    LData.Text &= "-"
                End Try

                LNivell.Text = Str(gNivell)
            Else '.. Falta el darrer numero! al demanar targeta que no hi es:
                ' Past the last card: restart at position 1 and show that card instead. For
                ' example, a level of four cards asked for position 5 ends with lContador 4 and
                ' wraps. When lContador is 0, no card of this level was found at all, so no retry
                ' is made.
                If lContador > 0 Then
                    gTargetaActual(gNivell) = 1
                    SeguentTargeta()
                End If
            End If
            ' Each new card covers the answer sides again unless the matching option keeps them
            ' open.
            If CheckBox1.Checked = False Then
                Panel3.Visible = True
            End If
            If CheckBox2.Checked = False Then
                Panel4.Visible = True
            End If
            ' The status shows the position, the group size in brackets when there are
            ' alternatives, and the level total. For example, "2(2) / 4" is the second of four
            ' cards with one alternative.
            LEstat.Text = gTargetaActual(gNivell)
            If gNAlternatives > 0 Then
                LEstat.Text &= "(" & gNAlternatives + 1 & ")"
            End If
            LEstat.Text &= " / " & gTargetesTotal(gNivell)
        Else
            ' No cards at this level: blank the card and show 0 / 0.
            LMot1.Text = ""
            LMot2.Text = ""
            LCom1.Text = ""
            LCom2.Text = ""
            LData.Text = ""
            LNivell.Text = Str(gNivell)
            LEstat.Text = "0 / 0"
        End If
    End Sub

    Private Sub Panel3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.GotFocus

    End Sub

    Private Sub Panel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.Click, Label2.Click
        ' Clicking the cover or its label uncovers the German side; Panel2_Click covers it again.
        Panel3.Visible = False
    End Sub
    Private Sub BNivell1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell1.Click
        ' Selecting a level records now as its last study time and saves the settings at once, so
        ' the date survives a restart. It then switches to the drill tab, whose
        ' SelectedIndexChanged branch shows the card.
        gNivell = 1
        gDataNivell(0) = Now
        GuardarConfig()
        ' The label shows the whole days since the level date (here always 0), then the date as
        ' d-M-yy HH:mm.
        LData1.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(0), Now) & ") " & Format(gDataNivell(0), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub
    Private Sub BNivell2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell2.Click
        ' Same steps as BNivell1_Click, for level 2 and date slot 1.
        gNivell = 2
        gDataNivell(1) = Now
        GuardarConfig()
        LData2.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(1), Now) & ") " & Format(gDataNivell(1), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub
    Private Sub BNivell3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell3.Click
        ' Same steps as BNivell1_Click, for level 3 and date slot 2.
        gNivell = 3
        gDataNivell(2) = Now
        GuardarConfig()
        LData3.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(2), Now) & ") " & Format(gDataNivell(2), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub
    Private Sub BNivell4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell4.Click
        ' Same steps as BNivell1_Click, for level 4 and date slot 3.
        gNivell = 4
        gDataNivell(3) = Now
        GuardarConfig()
        LData4.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(3), Now) & ") " & Format(gDataNivell(3), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub
    Private Sub BNivell5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNivell5.Click
        ' Same steps as BNivell1_Click, for level 5 and date slot 4.
        gNivell = 5
        gDataNivell(4) = Now
        GuardarConfig()
        LData5.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(4), Now) & ") " & Format(gDataNivell(4), "d-M-yy HH:mm")
        TabControl1.SelectedIndex = 4
    End Sub
    Private Sub Panel2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.GotFocus

    End Sub

    Private Sub Panel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.Click, LCom2.Click, LMot2.Click
        ' Clicking the German side or its labels covers it again with Panel3.
        Panel3.Visible = True
    End Sub

    Private Sub TabPage3_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.EnabledChanged

    End Sub

    Private Sub TabPage5_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage5.EnabledChanged

    End Sub

    ''' <summary>
    ''' Moves the current card and its gNAlternatives alternatives to another level by copying the
    ''' data file line by line into a .tmp.txt file, rewriting column 7 of each card in the group.
    ''' When Correcte is true, the step in TextBoxConfig1 is added, capped at 5; otherwise the step
    ''' in TextBoxConfig2 is subtracted, with 1 as the floor. It relies on gTargetaActual and
    ''' gNAlternatives as the last SeguentTargeta left them, and on the file not having changed
    ''' since.
    ''' </summary>
    Private Sub Modificar(ByVal Correcte As Boolean)
        Dim lFile As StreamReader = Nothing
        Dim lWriter As StreamWriter = Nothing
        Try
            Dim lParaules() As String
            Dim lNivellLinia As Long
            Dim lText As String
            lFile = File.OpenText(TextBoxConfig0.Text)
            lWriter = File.CreateText(TextBoxConfig0.Text & ".tmp.txt")
            Dim lContador As Long = 0
            ' One pass per card in the group. Each pass copies lines until it reaches the next
            ' line of the current level, holding that line back so it can be rewritten. Lines of
            ' other levels in between are copied unchanged.
            For X As Long = 0 To gNAlternatives
                Do While lFile.Peek >= 0 And lContador < gTargetaActual(gNivell)
                    lText = lFile.ReadLine
                    lParaules = Split(lText, vbTab)
                    Try
                        lNivellLinia = Val(lParaules(7))
                    Catch ex As Exception
                        lNivellLinia = 0
                    End Try
                    If lNivellLinia = gNivell Then lContador += 1
                    ' The line that brings lContador up to the position is not written here; it is
                    ' written below with its new level.
                    If lContador < gTargetaActual(gNivell) Then lWriter.WriteLine(lText)
                Loop
                ' True only when the wanted card exists. If the file ended first, this pass
                ' rewrites nothing.
                If lContador = gTargetaActual(gNivell) Then
                    If Correcte Then
                        Try
                            lNivellLinia = Val(TextBoxConfig1.Text)
                        Catch ex As Exception
                            lNivellLinia = 0
                        End Try
                        ' Example: level 4 with step 2 gives 6, so the level becomes 5; level 2
                        ' with step 1 gives 3.
                        If CDbl(lParaules(7)) + lNivellLinia > 5 Then
                            lParaules(7) = 5
                        Else
                            lParaules(7) = CDbl(lParaules(7)) + lNivellLinia
                        End If
                    Else
                        Try
                            lNivellLinia = Val(TextBoxConfig2.Text)
                        Catch ex As Exception
                            lNivellLinia = 0
                        End Try
                        ' Example: level 3 with step 3 gives 0, so the level becomes 1; level 4
                        ' with step 1 gives 3.
                        If CDbl(lParaules(7)) - lNivellLinia <= 0 Then
                            lParaules(7) = 1
                        Else
                            lParaules(7) = CDbl(lParaules(7)) - lNivellLinia
                        End If
                    End If

                    ' Totals follow the move, so the caller can see an emptied level without
                    ' recounting. The new level text in column 7 is converted to the array index.
                    gTargetesTotal(gNivell) -= 1
                    gTargetesTotal(lParaules(7)) += 1
                    lWriter.WriteLine(Join(lParaules, vbTab))
                End If
                ' The next pass looks for the next card of this level, which is the next
                ' alternative in the group.
                gTargetaActual(gNivell) += 1
            Next
            ' Undoes the last increment so the position ends on the last card of the group. For
            ' example, a group starting at 2 with one alternative ends at 3.
            gTargetaActual(gNivell) -= 1
            ' Everything after the group is copied unchanged.
            lWriter.Write(lFile.ReadToEnd)
            lFile.Close()
            lWriter.Flush()
            lWriter.Close()
            ' Swaps the files: the previous data file becomes the .tmp2.txt backup, replacing any
            ' older one, and the temporary file takes its name. File.Move fails when the target
            ' already exists, hence the delete.
            If File.Exists(TextBoxConfig0.Text & ".tmp2.txt") Then
                File.Delete(TextBoxConfig0.Text & ".tmp2.txt")
            End If
            File.Move(TextBoxConfig0.Text, TextBoxConfig0.Text & ".tmp2.txt")
            File.Move(TextBoxConfig0.Text & ".tmp.txt", TextBoxConfig0.Text)

        Catch ex As Exception
            ' On failure, whichever streams were opened are closed and the error is reported.
            If lWriter IsNot Nothing Then lWriter.Close()
            If lFile IsNot Nothing Then lFile.Close()
            Beep() : MsgBox("Error amb el fitxer de la base de Dades.")
        End Try
    End Sub
    Private Sub BSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSi.Click
        ' A correct answer moves the group up a level; at level 5 it stays put and only a message
        ' is shown. When the level has no cards left, the form returns to the level page, which
        ' recounts.
        If gTargetesTotal(gNivell) > 0 Then
            If gNivell >= 5 Then
                MsgBox("Aquesta paraula ja estava a l'últim nivell.", MsgBoxStyle.Information, "Felicitats !")
            Else
                Modificar(True)
                ' Back to the moved card's position, where the card that followed its group now
                ' stands.
                gTargetaActual(gNivell) -= gNAlternatives
                SeguentTargeta()
            End If
        End If
        If gTargetesTotal(gNivell) = 0 Then
            TabControl1.SelectedIndex = 3
        End If
    End Sub
    Private Sub BNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNo.Click
        ' A wrong answer moves the group down a level, except at level 1. As in BSi_Click, the
        ' position then steps back by the group's alternatives, so the card that followed the
        ' group is shown next.
        If gTargetesTotal(gNivell) > 0 Then
            If gNivell <= 1 Then
                MsgBox("Aquesta paraula ja estava al primer nivell.", MsgBoxStyle.Information, "Malament !")
            Else
                Modificar(False)
                gTargetaActual(gNivell) -= gNAlternatives
                SeguentTargeta()
            End If
        End If
        If gTargetesTotal(gNivell) = 0 Then
            TabControl1.SelectedIndex = 3
        End If
    End Sub
#End Region

#Region "Form Otros2 jejeje"

    Private Sub BCarregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label3_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.ParentChanged

    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        MsgBox("Programa desarrollat per Dramelio Obderex." & vbCr & "Tots els drets Reservats" & vbCr & "Desarrollat per facilitar les colavoracions amb el diccionari GPL www.diccionari.de", MsgBoxStyle.Information, "En quant a Targetes..")
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Returns to the level page, which recounts cards per level.
        TabControl1.SelectedIndex = 3
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        TabControl1.SelectedIndex = 0
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        TabControl1.SelectedIndex = 3
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Ends the application's message loop, closing the form.
        Application.Exit()
    End Sub

    Private Sub Panel4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.GotFocus

    End Sub

    Private Sub Panel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.Click, Label8.Click
        ' Clicking the Catalan cover or its label uncovers that side.
        Panel4.Visible = False
    End Sub

    Private Sub Panel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.GotFocus

    End Sub

    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click, LNivell.Click, LData.Click, LCom1.Click, LMot1.Click
        ' Clicking the Catalan side or any of its labels covers it again with Panel4.
        Panel4.Visible = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps back one position within the level, never below 1. Unlike BSeguent, it does not
        ' step over alternatives.
        If gTargetesTotal(gNivell) > 0 Then
            If gTargetaActual(gNivell) > 1 Then
                gTargetaActual(gNivell) -= 1
                SeguentTargeta()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the entry, then clears only the side that comes second in the entry order. This keeps
    ''' the first word and the category for another translation of it. With CheckBox3 checked, the
    ''' German side stays and the Catalan fields are cleared.
    ''' </summary>
    Private Sub BAfegirSinonim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAfegirSinonim.Click
        TextBox1.Text = Trim(TextBox1.Text)
        TextBox3.Text = Trim(TextBox3.Text)
        If TextBox1.Text <> "" And TextBox3.Text <> "" And ListBoxCategoria.SelectedIndex >= 0 Then
            Guardar()
            If CheckBox3.Checked = True Then
                TextBox3.Text = ""
                TextBox4.Text = ""
                ListBoxCA.SelectedIndex = -1
                TextBox3.Focus()
            Else
                TextBox1.Text = ""
                TextBox2.Text = ""
                ListBoxDE.SelectedIndex = -1
                TextBox1.Focus()
            End If
        Else
            Beep()
            Label1.Text = "No guardat: Falten camps"
            ' When fields are missing, focus goes to the German box only if German comes first and
            ' the Catalan box is empty; otherwise it goes to the Catalan box.
            If CheckBox3.Checked = True And TextBox3.Text = "" Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' When the German box is empty or fully selected and an article or category 0 is chosen,
        ' the typed character is upper-cased and put in by hand. Setting e.Handled stops the box
        ' from inserting the original character as well, and the caret is moved after the new one
        ' so typing continues.
        If Len(TextBox1.Text) = 0 Or TextBox1.SelectionLength = Len(TextBox1.Text) Then
            If ListBoxDE.SelectedIndex >= 0 Or ListBoxCategoria.SelectedIndex = 0 Then
                TextBox1.Text = UCase(e.KeyChar)
                TextBox1.SelectionStart = Len(TextBox1.Text)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Swaps the vertical order of the German and Catalan entry blocks by 80 pixels; checked
        ' puts German on top. The shift is relative, so it must run exactly once per real change
        ' of the value, which the Load handler respects.
        If CheckBox3.Checked = True Then
            TextBox1.Top -= 80
            TextBox2.Top -= 80
            ListBoxDE.Top -= 80
            TextBox3.Top += 80
            TextBox4.Top += 80
            ListBoxCA.Top += 80
        Else
            TextBox1.Top += 80
            TextBox2.Top += 80
            ListBoxDE.Top += 80
            TextBox3.Top -= 80
            TextBox4.Top -= 80
            ListBoxCA.Top -= 80
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Each cover follows its option: when the option is checked, that side stays uncovered.
        Panel3.Visible = Not CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel4.Visible = Not CheckBox2.Checked
    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' Swaps the two card sides vertically by 88 pixels, again as a relative shift on each
        ' change.
        If CheckBox4.Checked = True Then
            Panel2.Top -= 88
            Panel3.Top -= 88
            Panel1.Top += 88
            Panel4.Top += 88
        Else
            Panel2.Top += 88
            Panel3.Top += 88
            Panel1.Top -= 88
            Panel4.Top -= 88
        End If
    End Sub

    Private Sub BExplorar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BExplorar.Click
        ' Lets the user pick the data file, starting from the root folder. The chosen name goes
        ' into the setting, which is stored only when the settings are saved.
        OpenFileDialog1.InitialDirectory = "\"
        OpenFileDialog1.FileName = TextBoxConfig0.Text
        OpenFileDialog1.ShowDialog()
        TextBoxConfig0.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Label8_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.ParentChanged

    End Sub

    ''' <summary>
    ''' When the Catalan word loses focus and is longer than two characters, an ending of ar, er, re
    ''' or ir selects category 1 if none is chosen yet. Then a leading el, la, els or les selects
    ''' ListBoxCA index 0 to 3 and is cut off, with no capitalising. The ending is tested before the
    ''' article is removed; for example, "la casa" selects index 1 and becomes "casa".
    ''' </summary>
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        If Len(TextBox3.Text) > 2 Then
            If Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "ar" Or Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "er" Or Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "re" Or Mid(TextBox3.Text, Len(TextBox3.Text) - 1, 2) = "ir" Then
                If ListBoxCategoria.SelectedIndex < 0 Then ListBoxCategoria.SelectedIndex = 1
            End If
            If Mid(TextBox3.Text, 1, 3) = "el " Then
                ListBoxCA.SelectedIndex = 0
                TextBox3.Text = Mid(TextBox3.Text, 4)
            ElseIf Mid(TextBox3.Text, 1, 3) = "la " Then
                ListBoxCA.SelectedIndex = 1
                TextBox3.Text = Mid(TextBox3.Text, 4)
            ElseIf Mid(TextBox3.Text, 1, 4) = "els " Then
                ListBoxCA.SelectedIndex = 2
                TextBox3.Text = Mid(TextBox3.Text, 5)
            ElseIf Mid(TextBox3.Text, 1, 4) = "les " Then
                ListBoxCA.SelectedIndex = 3
                TextBox3.Text = Mid(TextBox3.Text, 5)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes back the last line of the data file. All lines but the last are copied to .tmp.txt,
    ''' the last one is loaded into the entry fields, and then the files are swapped as in
    ''' Modificar, so the old file becomes the .tmp2.txt backup.
    ''' </summary>
    Private Sub BDesfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDesfer.Click
        Dim lParaules() As String
        Dim lText As String
        Dim lFile As StreamReader = File.OpenText(TextBoxConfig0.Text)
        Dim lWriter As StreamWriter
        Try
            lWriter = File.CreateText(TextBoxConfig0.Text & ".tmp.txt")
            Do While lFile.Peek >= 0
                lText = lFile.ReadLine
                ' A line is written only when another one follows it, so the last line is held
                ' back in lText.
                If lFile.Peek >= 0 Then lWriter.WriteLine(lText)
            Loop
            ' The last line needs at least seven fields; a shorter one throws here and ends in the
            ' message, with no files swapped.
            lParaules = Split(lText, vbTab)
            TextBox1.Text = lParaules(0)
            ListBoxDE.SelectedIndex = ListBoxDE.FindStringExact(lParaules(1))
            ' Setting Text selects the category item that matches this text.
            ListBoxCategoria.Text = lParaules(2)
            TextBox3.Text = lParaules(3)
            ListBoxCA.SelectedIndex = ListBoxCA.FindStringExact(lParaules(4))
            TextBox2.Text = lParaules(5)
            TextBox4.Text = lParaules(6)

            lFile.Close()
            lWriter.Flush()
            lWriter.Close()
            If File.Exists(TextBoxConfig0.Text & ".tmp2.txt") Then
                File.Delete(TextBoxConfig0.Text & ".tmp2.txt")
            End If
            File.Move(TextBoxConfig0.Text, TextBoxConfig0.Text & ".tmp2.txt")
            File.Move(TextBoxConfig0.Text & ".tmp.txt", TextBoxConfig0.Text)
            Label1.Text = "Entrada recuperada"
        Catch ex As Exception
            MsgBox("No es pot recuperar l'ultima targeta enregistrada", , "Desfer:")
            lFile.Close()
            lWriter.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the settings back in the order GuardarConfig writes them. Any failure, such as a
    ''' missing config file, sets every level date to now and asks the user to save settings; values
    ''' read before the failure stay in place.
    ''' </summary>
    Private Sub targetes2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim lFile As StreamReader
            lFile = File.OpenText("/targetesconfig.txt")
            TextBoxConfig0.Text = lFile.ReadLine
            TextBoxConfig1.Text = lFile.ReadLine
            TextBoxConfig2.Text = lFile.ReadLine
            TextBoxConfig3.Text = lFile.ReadLine
            TextBoxConfig4.Text = lFile.ReadLine
            CheckBox1.Checked = CBool(lFile.ReadLine)
            CheckBox2.Checked = CBool(lFile.ReadLine)
            Dim lb As Boolean
            lb = CBool(lFile.ReadLine)
            ' CheckedChanged shifts controls by a fixed offset, so the value is assigned only
            ' when it differs. Assigning the same value must not shift the layout a second time.
            If lb <> CheckBox3.Checked Then CheckBox3.Checked = lb
            lb = CBool(lFile.ReadLine)
            If lb <> CheckBox4.Checked Then CheckBox4.Checked = lb
            ' Dates are parsed with CDate in the current culture, as GuardarConfig wrote them.
            gDataNivell(0) = CDate(lFile.ReadLine)
            gDataNivell(1) = CDate(lFile.ReadLine)
            gDataNivell(2) = CDate(lFile.ReadLine)
            gDataNivell(3) = CDate(lFile.ReadLine)
            gDataNivell(4) = CDate(lFile.ReadLine)
            lFile.Close()
        Catch ex As Exception
            gDataNivell(0) = Now
            gDataNivell(1) = Now
            gDataNivell(2) = Now
            gDataNivell(3) = Now
            gDataNivell(4) = Now
            MsgBox("No existeix encara cap configuració. A la pestanya Configuració establiu els paràmetres de configuració i cliqueu a guardar.")
        End Try
        ' Each label shows the whole days since that level was last started, then the date.
        LData1.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(0), Now) & ") " & Format(gDataNivell(0), "d-M-yy HH:mm")
        LData2.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(1), Now) & ") " & Format(gDataNivell(1), "d-M-yy HH:mm")
        LData3.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(2), Now) & ") " & Format(gDataNivell(2), "d-M-yy HH:mm")
        LData4.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(3), Now) & ") " & Format(gDataNivell(3), "d-M-yy HH:mm")
        LData5.Text = "(" & DateDiff(DateInterval.Day, gDataNivell(4), Now) & ") " & Format(gDataNivell(4), "d-M-yy HH:mm")

        Label1.Text = "Introduiu nova entrada"
        If CheckBox3.Checked = True Then
            TextBox1.Focus()
        Else
            TextBox3.Focus()
        End If
    End Sub

#End Region


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Opens the search tab, whose handler focuses the search box.
        TabControl1.SelectedIndex = 5
    End Sub


#Region "Cerca"
    ''' <summary>
    ''' Folds German spelling for loose matching: after lower-casing, the pairs ae, oe and ue and
    ''' the umlauts reduce to one vowel, and ß becomes ss. So "Mädchen" and "Maedchen" both become
    ''' "madchen". Words that simply contain one of these pairs are folded too; for example, "neue"
    ''' becomes "neu".
    ''' </summary>
    Public Function flexibleDe(ByVal Texte As String) As String
        Texte = LCase(Texte)
        Texte = Replace(Texte, "ae", "a")
        Texte = Replace(Texte, "oe", "o")
        Texte = Replace(Texte, "ue", "u")

        Texte = Replace(Texte, "ä", "a")
        Texte = Replace(Texte, "ö", "o")
        Texte = Replace(Texte, "ü", "u")
        Texte = Replace(Texte, "ß", "ss")
        Return Texte
    End Function
    ''' <summary>
    ''' Folds Catalan accents, ç and the middle dot to plain characters after lower-casing. For
    ''' example, "Cançó" becomes "canco" and "col·legi" becomes "col.legi".
    ''' </summary>
    Public Function flexibleCa(ByVal Texte As String) As String
        Texte = LCase(Texte)
        Texte = Replace(Texte, "à", "a")
        Texte = Replace(Texte, "è", "e")
        Texte = Replace(Texte, "é", "e")
        Texte = Replace(Texte, "í", "i")
        Texte = Replace(Texte, "ò", "o")
        Texte = Replace(Texte, "ó", "o")
        Texte = Replace(Texte, "ú", "u")
        Texte = Replace(Texte, "ï", "i")
        Texte = Replace(Texte, "ü", "u")
        Texte = Replace(Texte, "ç", "c")
        Texte = Replace(Texte, "·", ".")
        Return Texte
    End Function
    ''' <summary>
    ''' Appends one record to the results box as the category, a tab, the side that was not
    ''' searched, a tab, then the searched side; with RDe checked the Catalan side comes first.
    ''' Articles get a trailing space and comments are bracketed only when present. For example,
    ''' fields Katze, die, K, gat, el, c1 and an empty one give "K", tab, "el gat", tab, "die Katze
    ''' (c1)". The record needs at least seven fields.
    ''' </summary>
    Public Sub afegirResultat(ByVal Resultat As String)
        Dim lParaules() = Split(Resultat, vbTab)

#Region "parentesis"

        lParaules(1) = Trim(lParaules(1))
        If lParaules(1) <> "" Then lParaules(1) &= " "

        lParaules(4) = Trim(lParaules(4))
        If lParaules(4) <> "" Then lParaules(4) &= " "

        lParaules(5) = Trim(lParaules(5))
        If lParaules(5) <> "" Then lParaules(5) = " (" & lParaules(5) & ")"

        lParaules(6) = Trim(lParaules(6))
        If lParaules(6) <> "" Then lParaules(6) = " (" & lParaules(6) & ")"
#End Region
        If RDe.Checked = True Then
            TResultats.Text &= lParaules(2) & vbTab & lParaules(4) & lParaules(3) & lParaules(6) & vbTab & lParaules(1) & lParaules(0) & lParaules(5) & vbCrLf
        Else
            TResultats.Text &= lParaules(2) & vbTab & lParaules(1) & lParaules(0) & lParaules(5) & vbTab & lParaules(4) & lParaules(3) & lParaules(6) & vbCrLf
        End If
    End Sub
    ''' <summary>
    ''' Scans every line of the data file for the term in the column chosen by the radio buttons:
    ''' the German word for RDe, the Catalan word for RCa, both words for RTot. With
    ''' CFlexibleCaracters, the term and the words are folded alike. With CFlexibleCerca, a
    ''' case-insensitive substring hit is enough; otherwise a word must equal the whole term,
    ''' ignoring case.
    ''' </summary>
    Private Sub BCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerca.Click
        Dim lParaules() As String
        Dim lParaula As String
        Dim lText As String
        Dim lTerme As String
        Dim lFile As StreamReader = File.OpenText(TextBoxConfig0.Text)
        TResultats.Text = ""
        lTerme = Trim(TCerca.Text)
        ' The term is folded as the words it is compared with: by flexibleCa and then flexibleDe,
        ' or by flexibleDe alone when only DE words are searched.
        If CFlexibleCaracters.Checked = True And RDe.Checked = False Then lTerme = flexibleCa(lTerme)
        If CFlexibleCaracters.Checked = True Then lTerme = flexibleDe(lTerme)
        Do While lFile.Peek >= 0
            lText = lFile.ReadLine
            ' afegirResultat needs seven fields, so a blank or short line is passed over.
            If UBound(Split(lText, vbTab)) < 6 Then Continue Do
            ' German search folds with flexibleDe alone, matching the term. Catalan and combined
            ' searches fold with both functions.
            If RDe.Checked = True Then
                lParaules = Split(lText, vbTab)
                If CFlexibleCaracters.Checked = True Then
                    lParaula = flexibleDe(lParaules(0))
                Else
                    lParaula = lParaules(0)
                End If
            End If
            If RCa.Checked = True Then
                lParaules = Split(lText, vbTab)
                If CFlexibleCaracters.Checked = True Then
                    lParaula = flexibleDe(flexibleCa(lParaules(3)))
                Else
                    lParaula = lParaules(3)
                End If
            End If
            If RTot.Checked = True Then
                lParaules = Split(lText, vbTab)
                If CFlexibleCaracters.Checked = True Then
                    lParaules(0) = flexibleDe(flexibleCa(lParaules(0)))
                    lParaules(3) = flexibleDe(flexibleCa(lParaules(3)))
                End If
                ' Joins both words into one string, with the digit 9 between them, for the
                ' substring test.
                lParaula = lParaules(0) & 9 & lParaules(3)
            End If
            ' InStr with Text comparison ignores case; a result of 0 means no hit.
            If InStr(lParaula, lTerme, CompareMethod.Text) <> 0 Then
                If CFlexibleCerca.Checked = True Then
                    afegirResultat(lText)
                Else
                    ' Exact mode: for RTot, the term must equal either word on its own; otherwise
                    ' it must equal the chosen word. For example, the term "gat" finds "gat" but
                    ' not "gatet".
                    lTerme = LCase(lTerme)
                    If RTot.Checked Then
                        lParaules(0) = LCase(lParaules(0))
                        lParaules(3) = LCase(lParaules(3))
                        If lTerme = lParaules(0) Or lTerme = lParaules(3) Then
                            afegirResultat(lText)
                        End If
                    Else
                        lParaula = LCase(lParaula)
                        If lTerme = lParaula Then
                            afegirResultat(lText)
                        End If
                    End If
                End If
            End If
        Loop
        lFile.Close()
    End Sub
    Private Sub TCerca_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCerca.KeyUp
        ' Enter in the search box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then BCerca_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Shows the Catalan text. For texts up to 25 characters, alternatives included, the word label
    ''' sits at y 24 with its comment at 48; for longer texts, the word sits at 16 and the comment
    ''' at 64.
    ''' </summary>
    Public Sub LMot1Mostrar(ByVal Texte_a_Mostrar As String)
        If Len(Texte_a_Mostrar) <= 25 Then
            LMot1.Location = New Point(-1, 24)
            LCom1.Location = New Point(-1, 48)
        Else
            LMot1.Location = New Point(-1, 16)
            LCom1.Location = New Point(-1, 64)
        End If
        LMot1.Text = Texte_a_Mostrar
    End Sub
    ''' <summary>
    ''' Same layout rule, applied to the German side's labels.
    ''' </summary>
    Public Sub LMot2Mostrar(ByVal Texte_a_Mostrar As String)
        If Len(Texte_a_Mostrar) <= 25 Then
            LMot2.Location = New Point(-1, 24)
            LCom2.Location = New Point(-1, 48)
        Else
            LMot2.Location = New Point(-1, 16)
            LCom2.Location = New Point(-1, 64)
        End If
        LMot2.Text = Texte_a_Mostrar
    End Sub


    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' Opens the search tab from the menu.
        TabControl1.SelectedIndex = 5
    End Sub
#End Region


End Class
