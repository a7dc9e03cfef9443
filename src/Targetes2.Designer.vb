Partial Class targetes2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents BAfegir As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBoxConfig3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConfig0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConfig1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConfig4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxConfig2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLlistat As System.Windows.Forms.TextBox
    Friend WithEvents ListBoxDE As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxCA As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxCategoria As System.Windows.Forms.ListBox
    Public WithEvents InputPanelEscriure As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents BGuardar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BNivell2 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BNivell3 As System.Windows.Forms.Button
    Friend WithEvents BNivell4 As System.Windows.Forms.Button
    Friend WithEvents BNivell1 As System.Windows.Forms.Button
    Friend WithEvents BNivell5 As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LMot2 As System.Windows.Forms.Label
    Friend WithEvents BSeguent As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LMot1 As System.Windows.Forms.Label
    Friend WithEvents BSi As System.Windows.Forms.Button
    Friend WithEvents BNo As System.Windows.Forms.Button
    Friend WithEvents LCom1 As System.Windows.Forms.Label
    Friend WithEvents LCom2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LEstat As System.Windows.Forms.Label
    Friend WithEvents LNivell As System.Windows.Forms.Label
    Friend WithEvents LData As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents BAfegirSinonim As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BExplorar As System.Windows.Forms.Button
    Friend WithEvents LData1 As System.Windows.Forms.Label
    Friend WithEvents LData2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents LData3 As System.Windows.Forms.Label
    Friend WithEvents LData4 As System.Windows.Forms.Label
    Friend WithEvents LData5 As System.Windows.Forms.Label
    Friend WithEvents BDesfer As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TCerca As System.Windows.Forms.TextBox
    Friend WithEvents BCerca As System.Windows.Forms.Button
    Friend WithEvents TResultats As System.Windows.Forms.TextBox
    Friend WithEvents CFlexibleCerca As System.Windows.Forms.CheckBox
    Friend WithEvents CFlexibleCaracters As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents RCa As System.Windows.Forms.RadioButton
    Friend WithEvents RDe As System.Windows.Forms.RadioButton
    Friend WithEvents RTot As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(targetes2))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button5 = New System.Windows.Forms.Button
        Me.BDesfer = New System.Windows.Forms.Button
        Me.BAfegirSinonim = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ListBoxDE = New System.Windows.Forms.ListBox
        Me.BBorrar = New System.Windows.Forms.Button
        Me.ListBoxCA = New System.Windows.Forms.ListBox
        Me.ListBoxCategoria = New System.Windows.Forms.ListBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.BAfegir = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.BNo = New System.Windows.Forms.Button
        Me.BSi = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LCom2 = New System.Windows.Forms.Label
        Me.LMot2 = New System.Windows.Forms.Label
        Me.BSeguent = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LData = New System.Windows.Forms.Label
        Me.LNivell = New System.Windows.Forms.Label
        Me.LCom1 = New System.Windows.Forms.Label
        Me.LMot1 = New System.Windows.Forms.Label
        Me.LEstat = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BGuardar = New System.Windows.Forms.Button
        Me.TextBoxLlistat = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BExplorar = New System.Windows.Forms.Button
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBoxConfig0 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig1 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig3 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig4 = New System.Windows.Forms.TextBox
        Me.TextBoxConfig2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LData5 = New System.Windows.Forms.Label
        Me.LData4 = New System.Windows.Forms.Label
        Me.LData3 = New System.Windows.Forms.Label
        Me.LData2 = New System.Windows.Forms.Label
        Me.LData1 = New System.Windows.Forms.Label
        Me.BNivell1 = New System.Windows.Forms.Button
        Me.BNivell4 = New System.Windows.Forms.Button
        Me.BNivell3 = New System.Windows.Forms.Button
        Me.BNivell2 = New System.Windows.Forms.Button
        Me.BNivell5 = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.CFlexibleCaracters = New System.Windows.Forms.CheckBox
        Me.CFlexibleCerca = New System.Windows.Forms.CheckBox
        Me.RCa = New System.Windows.Forms.RadioButton
        Me.RDe = New System.Windows.Forms.RadioButton
        Me.RTot = New System.Windows.Forms.RadioButton
        Me.TResultats = New System.Windows.Forms.TextBox
        Me.BCerca = New System.Windows.Forms.Button
        Me.TCerca = New System.Windows.Forms.TextBox
        Me.InputPanelEscriure = New Microsoft.WindowsCE.Forms.InputPanel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(250, 272)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.BDesfer)
        Me.TabPage1.Controls.Add(Me.BAfegirSinonim)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.ListBoxDE)
        Me.TabPage1.Controls.Add(Me.BBorrar)
        Me.TabPage1.Controls.Add(Me.ListBoxCA)
        Me.TabPage1.Controls.Add(Me.ListBoxCategoria)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.BAfegir)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(242, 246)
        Me.TabPage1.Text = "Afegir"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button5.Location = New System.Drawing.Point(96, 200)
        Me.Button5.Size = New System.Drawing.Size(56, 32)
        Me.Button5.Text = "Cercar"
        '
        'BDesfer
        '
        Me.BDesfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.BDesfer.Location = New System.Drawing.Point(176, 216)
        Me.BDesfer.Size = New System.Drawing.Size(56, 16)
        Me.BDesfer.Text = "Desfer"
        '
        'BAfegirSinonim
        '
        Me.BAfegirSinonim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.BAfegirSinonim.Location = New System.Drawing.Point(176, 176)
        Me.BAfegirSinonim.Size = New System.Drawing.Size(56, 16)
        Me.BAfegirSinonim.Text = "Sinònim"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(8, 200)
        Me.Button3.Size = New System.Drawing.Size(80, 32)
        Me.Button3.Text = "Iniciar Test"
        '
        'ListBoxDE
        '
        Me.ListBoxDE.Items.Add("der")
        Me.ListBoxDE.Items.Add("die")
        Me.ListBoxDE.Items.Add("das")
        Me.ListBoxDE.Items.Add("pl.")
        Me.ListBoxDE.Location = New System.Drawing.Point(8, 88)
        Me.ListBoxDE.Size = New System.Drawing.Size(24, 67)
        '
        'BBorrar
        '
        Me.BBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.BBorrar.Location = New System.Drawing.Point(176, 200)
        Me.BBorrar.Size = New System.Drawing.Size(56, 16)
        Me.BBorrar.Text = "Borrar"
        '
        'ListBoxCA
        '
        Me.ListBoxCA.Items.Add("el")
        Me.ListBoxCA.Items.Add("la")
        Me.ListBoxCA.Items.Add("els")
        Me.ListBoxCA.Items.Add("les")
        Me.ListBoxCA.Location = New System.Drawing.Point(8, 8)
        Me.ListBoxCA.Size = New System.Drawing.Size(24, 67)
        '
        'ListBoxCategoria
        '
        Me.ListBoxCategoria.Items.Add("Nom")
        Me.ListBoxCategoria.Items.Add("Verb")
        Me.ListBoxCategoria.Items.Add("Adj")
        Me.ListBoxCategoria.Items.Add("Det")
        Me.ListBoxCategoria.Items.Add("Pron")
        Me.ListBoxCategoria.Items.Add("Adv")
        Me.ListBoxCategoria.Items.Add("Prep")
        Me.ListBoxCategoria.Items.Add("Conj")
        Me.ListBoxCategoria.Items.Add("Interj")
        Me.ListBoxCategoria.Items.Add("Frase")
        Me.ListBoxCategoria.Location = New System.Drawing.Point(200, 8)
        Me.ListBoxCategoria.Size = New System.Drawing.Size(32, 145)
        '
        'TextBox4
        '
        Me.TextBox4.AcceptsReturn = True
        Me.TextBox4.Location = New System.Drawing.Point(40, 32)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Size = New System.Drawing.Size(136, 48)
        Me.TextBox4.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(40, 88)
        Me.TextBox1.Size = New System.Drawing.Size(152, 20)
        Me.TextBox1.Text = ""
        '
        'BAfegir
        '
        Me.BAfegir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BAfegir.Location = New System.Drawing.Point(184, 152)
        Me.BAfegir.Size = New System.Drawing.Size(48, 24)
        Me.BAfegir.Text = "Afegir"
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.Location = New System.Drawing.Point(40, 112)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Size = New System.Drawing.Size(136, 48)
        Me.TextBox2.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.Location = New System.Drawing.Point(40, 8)
        Me.TextBox3.Size = New System.Drawing.Size(152, 20)
        Me.TextBox3.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 168)
        Me.Label1.Size = New System.Drawing.Size(208, 16)
        Me.Label1.Text = "Intro.."
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.BNo)
        Me.TabPage5.Controls.Add(Me.BSi)
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Controls.Add(Me.BSeguent)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Controls.Add(Me.LEstat)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Size = New System.Drawing.Size(242, 246)
        Me.TabPage5.Text = "Memoria"
        '
        'BNo
        '
        Me.BNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.BNo.Location = New System.Drawing.Point(8, 200)
        Me.BNo.Size = New System.Drawing.Size(64, 40)
        Me.BNo.Text = "No"
        '
        'BSi
        '
        Me.BSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.BSi.Location = New System.Drawing.Point(168, 200)
        Me.BSi.Size = New System.Drawing.Size(64, 40)
        Me.BSi.Text = "Sí"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(72, 208)
        Me.Button4.Size = New System.Drawing.Size(48, 32)
        Me.Button4.Text = "<-"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Location = New System.Drawing.Point(6, 16)
        Me.Panel4.Size = New System.Drawing.Size(227, 80)
        Me.Panel4.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(10, 16)
        Me.Label8.Size = New System.Drawing.Size(204, 48)
        Me.Label8.Text = "?"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(6, 103)
        Me.Panel3.Size = New System.Drawing.Size(227, 80)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(10, 16)
        Me.Label2.Size = New System.Drawing.Size(204, 48)
        Me.Label2.Text = "?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.LCom2)
        Me.Panel2.Controls.Add(Me.LMot2)
        Me.Panel2.Location = New System.Drawing.Point(7, 103)
        Me.Panel2.Size = New System.Drawing.Size(225, 80)
        '
        'LCom2
        '
        Me.LCom2.Location = New System.Drawing.Point(-1, 48)
        Me.LCom2.Size = New System.Drawing.Size(227, 32)
        Me.LCom2.Text = "Label4"
        Me.LCom2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LMot2
        '
        Me.LMot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular)
        Me.LMot2.Location = New System.Drawing.Point(-1, 24)
        Me.LMot2.Size = New System.Drawing.Size(227, 48)
        Me.LMot2.Text = "LMot2"
        Me.LMot2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BSeguent
        '
        Me.BSeguent.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold)
        Me.BSeguent.Location = New System.Drawing.Point(120, 208)
        Me.BSeguent.Size = New System.Drawing.Size(48, 32)
        Me.BSeguent.Text = "->"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LData)
        Me.Panel1.Controls.Add(Me.LNivell)
        Me.Panel1.Controls.Add(Me.LCom1)
        Me.Panel1.Controls.Add(Me.LMot1)
        Me.Panel1.Location = New System.Drawing.Point(8, 16)
        Me.Panel1.Size = New System.Drawing.Size(225, 80)
        '
        'LData
        '
        Me.LData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.LData.Location = New System.Drawing.Point(80, 0)
        Me.LData.Size = New System.Drawing.Size(144, 16)
        Me.LData.Text = "Label4"
        Me.LData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LNivell
        '
        Me.LNivell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.LNivell.Size = New System.Drawing.Size(64, 16)
        Me.LNivell.Text = "Label3"
        '
        'LCom1
        '
        Me.LCom1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCom1.Location = New System.Drawing.Point(-1, 48)
        Me.LCom1.Size = New System.Drawing.Size(227, 32)
        Me.LCom1.Text = "Label4"
        Me.LCom1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LMot1
        '
        Me.LMot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular)
        Me.LMot1.Location = New System.Drawing.Point(-1, 24)
        Me.LMot1.Size = New System.Drawing.Size(227, 48)
        Me.LMot1.Text = "LMot1"
        Me.LMot1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LEstat
        '
        Me.LEstat.Location = New System.Drawing.Point(33, 192)
        Me.LEstat.Size = New System.Drawing.Size(168, 16)
        Me.LEstat.Text = "Label3"
        Me.LEstat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BGuardar)
        Me.TabPage2.Controls.Add(Me.TextBoxLlistat)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(242, 246)
        Me.TabPage2.Text = "Llistat"
        '
        'BGuardar
        '
        Me.BGuardar.Location = New System.Drawing.Point(136, 200)
        Me.BGuardar.Size = New System.Drawing.Size(80, 24)
        Me.BGuardar.Text = "Guardar"
        '
        'TextBoxLlistat
        '
        Me.TextBoxLlistat.AcceptsReturn = True
        Me.TextBoxLlistat.AcceptsTab = True
        Me.TextBoxLlistat.Location = New System.Drawing.Point(8, 8)
        Me.TextBoxLlistat.Multiline = True
        Me.TextBoxLlistat.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxLlistat.Size = New System.Drawing.Size(224, 168)
        Me.TextBoxLlistat.Text = ""
        Me.TextBoxLlistat.WordWrap = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 200)
        Me.Button1.Size = New System.Drawing.Size(80, 24)
        Me.Button1.Text = "Carregar"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BExplorar)
        Me.TabPage3.Controls.Add(Me.CheckBox4)
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Controls.Add(Me.CheckBox2)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig0)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig1)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig3)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig4)
        Me.TabPage3.Controls.Add(Me.TextBoxConfig2)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Size = New System.Drawing.Size(242, 246)
        Me.TabPage3.Text = "Config"
        '
        'BExplorar
        '
        Me.BExplorar.Location = New System.Drawing.Point(196, 16)
        Me.BExplorar.Size = New System.Drawing.Size(20, 20)
        Me.BExplorar.Text = "..."
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(120, 200)
        Me.CheckBox4.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox4.Text = "Mostrar 1r DE"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(120, 176)
        Me.CheckBox1.Size = New System.Drawing.Size(128, 16)
        Me.CheckBox1.Text = "Auto-mostrar DE"
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(8, 176)
        Me.CheckBox2.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox2.Text = "Auto-mostar CA"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 200)
        Me.CheckBox3.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox3.Text = "Afegir DE -> CA"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(65, 216)
        Me.Button2.Size = New System.Drawing.Size(112, 24)
        Me.Button2.Text = "Guardar Config"
        '
        'TextBoxConfig0
        '
        Me.TextBoxConfig0.Location = New System.Drawing.Point(88, 16)
        Me.TextBoxConfig0.Size = New System.Drawing.Size(112, 20)
        Me.TextBoxConfig0.Text = "/totmarti.txt"
        '
        'TextBoxConfig1
        '
        Me.TextBoxConfig1.Location = New System.Drawing.Point(88, 48)
        Me.TextBoxConfig1.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig1.Text = "1"
        '
        'TextBoxConfig3
        '
        Me.TextBoxConfig3.Location = New System.Drawing.Point(88, 112)
        Me.TextBoxConfig3.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig3.Text = "nomusuari"
        '
        'TextBoxConfig4
        '
        Me.TextBoxConfig4.Location = New System.Drawing.Point(88, 144)
        Me.TextBoxConfig4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxConfig4.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig4.Text = ""
        '
        'TextBoxConfig2
        '
        Me.TextBoxConfig2.Location = New System.Drawing.Point(88, 80)
        Me.TextBoxConfig2.Size = New System.Drawing.Size(128, 20)
        Me.TextBoxConfig2.Text = "5"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 18)
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.Text = "Base Dades:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 144)
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.Text = "Contrasenya:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.Text = "Nom Usuari:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.Text = "Retrocedir:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.Text = "Avançar:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LData5)
        Me.TabPage4.Controls.Add(Me.LData4)
        Me.TabPage4.Controls.Add(Me.LData3)
        Me.TabPage4.Controls.Add(Me.LData2)
        Me.TabPage4.Controls.Add(Me.LData1)
        Me.TabPage4.Controls.Add(Me.BNivell1)
        Me.TabPage4.Controls.Add(Me.BNivell4)
        Me.TabPage4.Controls.Add(Me.BNivell3)
        Me.TabPage4.Controls.Add(Me.BNivell2)
        Me.TabPage4.Controls.Add(Me.BNivell5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Size = New System.Drawing.Size(242, 246)
        Me.TabPage4.Text = "Estat"
        '
        'LData5
        '
        Me.LData5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LData5.Location = New System.Drawing.Point(32, 40)
        Me.LData5.Size = New System.Drawing.Size(168, 16)
        Me.LData5.Text = "Data"
        Me.LData5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData4
        '
        Me.LData4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LData4.Location = New System.Drawing.Point(32, 88)
        Me.LData4.Size = New System.Drawing.Size(168, 16)
        Me.LData4.Text = "Data"
        Me.LData4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData3
        '
        Me.LData3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LData3.Location = New System.Drawing.Point(32, 136)
        Me.LData3.Size = New System.Drawing.Size(168, 16)
        Me.LData3.Text = "Data"
        Me.LData3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData2
        '
        Me.LData2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LData2.Location = New System.Drawing.Point(32, 184)
        Me.LData2.Size = New System.Drawing.Size(168, 16)
        Me.LData2.Text = "Data"
        Me.LData2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LData1
        '
        Me.LData1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular)
        Me.LData1.Location = New System.Drawing.Point(32, 232)
        Me.LData1.Size = New System.Drawing.Size(168, 16)
        Me.LData1.Text = "Data"
        Me.LData1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BNivell1
        '
        Me.BNivell1.Location = New System.Drawing.Point(29, 200)
        Me.BNivell1.Size = New System.Drawing.Size(176, 32)
        Me.BNivell1.Text = "BNivell1"
        '
        'BNivell4
        '
        Me.BNivell4.Location = New System.Drawing.Point(29, 56)
        Me.BNivell4.Size = New System.Drawing.Size(176, 32)
        Me.BNivell4.Text = "BNivell4"
        '
        'BNivell3
        '
        Me.BNivell3.Location = New System.Drawing.Point(29, 104)
        Me.BNivell3.Size = New System.Drawing.Size(176, 32)
        Me.BNivell3.Text = "BNivell3"
        '
        'BNivell2
        '
        Me.BNivell2.Location = New System.Drawing.Point(29, 152)
        Me.BNivell2.Size = New System.Drawing.Size(176, 32)
        Me.BNivell2.Text = "BNivell2"
        '
        'BNivell5
        '
        Me.BNivell5.Location = New System.Drawing.Point(29, 8)
        Me.BNivell5.Size = New System.Drawing.Size(176, 32)
        Me.BNivell5.Text = "BNivell5"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.CFlexibleCaracters)
        Me.TabPage6.Controls.Add(Me.CFlexibleCerca)
        Me.TabPage6.Controls.Add(Me.RCa)
        Me.TabPage6.Controls.Add(Me.RDe)
        Me.TabPage6.Controls.Add(Me.RTot)
        Me.TabPage6.Controls.Add(Me.TResultats)
        Me.TabPage6.Controls.Add(Me.BCerca)
        Me.TabPage6.Controls.Add(Me.TCerca)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Size = New System.Drawing.Size(242, 246)
        Me.TabPage6.Text = "Cerca"
        '
        'CFlexibleCaracters
        '
        Me.CFlexibleCaracters.Checked = True
        Me.CFlexibleCaracters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CFlexibleCaracters.Location = New System.Drawing.Point(112, 48)
        Me.CFlexibleCaracters.Size = New System.Drawing.Size(128, 16)
        Me.CFlexibleCaracters.Text = "Flexible en Caràcters"
        '
        'CFlexibleCerca
        '
        Me.CFlexibleCerca.Checked = True
        Me.CFlexibleCerca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CFlexibleCerca.Location = New System.Drawing.Point(112, 32)
        Me.CFlexibleCerca.Size = New System.Drawing.Size(96, 16)
        Me.CFlexibleCerca.Text = "Flexible Cerca"
        '
        'RCa
        '
        Me.RCa.Location = New System.Drawing.Point(48, 48)
        Me.RCa.Size = New System.Drawing.Size(56, 16)
        Me.RCa.Text = "CA"
        '
        'RDe
        '
        Me.RDe.Location = New System.Drawing.Point(48, 32)
        Me.RDe.Size = New System.Drawing.Size(56, 16)
        Me.RDe.Text = "DE"
        '
        'RTot
        '
        Me.RTot.Checked = True
        Me.RTot.Location = New System.Drawing.Point(8, 40)
        Me.RTot.Size = New System.Drawing.Size(56, 16)
        Me.RTot.Text = "Tot"
        '
        'TResultats
        '
        Me.TResultats.AcceptsReturn = True
        Me.TResultats.AcceptsTab = True
        Me.TResultats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TResultats.Location = New System.Drawing.Point(8, 72)
        Me.TResultats.Multiline = True
        Me.TResultats.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TResultats.Size = New System.Drawing.Size(224, 168)
        Me.TResultats.Text = ""
        Me.TResultats.WordWrap = False
        '
        'BCerca
        '
        Me.BCerca.Location = New System.Drawing.Point(184, 8)
        Me.BCerca.Size = New System.Drawing.Size(48, 20)
        Me.BCerca.Text = "Cercar"
        '
        'TCerca
        '
        Me.TCerca.Location = New System.Drawing.Point(8, 8)
        Me.TCerca.Size = New System.Drawing.Size(176, 20)
        Me.TCerca.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem5)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem6)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem7)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.Text = "Arxiu "
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "En quant a Targetes.."
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Sortir"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = " Afegir Mot"
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "    Test   "
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "  Cerca"
        '
        'targetes2
        '
        Me.ClientSize = New System.Drawing.Size(250, 264)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Text = "Targetes 1.04"

    End Sub

End Class
