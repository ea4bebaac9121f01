<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.zeitInput_bis_min = New System.Windows.Forms.ComboBox()
        Me.zeitInput_von_min = New System.Windows.Forms.ComboBox()
        Me.zeitInput_von = New System.Windows.Forms.ComboBox()
        Me.wtInput_bis = New System.Windows.Forms.ComboBox()
        Me.wtInput_von = New System.Windows.Forms.ComboBox()
        Me.zeitInput_bis = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.emailInput = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.zeitOutput1_von_min = New System.Windows.Forms.ComboBox()
        Me.zeitOutput1_bis_min = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_so = New System.Windows.Forms.CheckBox()
        Me.cb_sa = New System.Windows.Forms.CheckBox()
        Me.cb_fr = New System.Windows.Forms.CheckBox()
        Me.cb_do = New System.Windows.Forms.CheckBox()
        Me.cb_mi = New System.Windows.Forms.CheckBox()
        Me.cb_di = New System.Windows.Forms.CheckBox()
        Me.cb_mo = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.buttonLadenOutput1 = New System.Windows.Forms.Button()
        Me.emailVonOuput1 = New System.Windows.Forms.TextBox()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.anhOutput1_ueb_no = New System.Windows.Forms.RadioButton()
        Me.anhOutput1_ueb = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.zeitOutput1_von = New System.Windows.Forms.ComboBox()
        Me.wtOutput1_bis = New System.Windows.Forms.ComboBox()
        Me.wtOutput1_von = New System.Windows.Forms.ComboBox()
        Me.zeitOutput1_bis = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.bodyOuput1 = New System.Windows.Forms.TextBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.subjectOuput1 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.emailOutput1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.zeitOutput2_von_min = New System.Windows.Forms.ComboBox()
        Me.zeitOutput2_bis_min = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_so2 = New System.Windows.Forms.CheckBox()
        Me.cb_sa2 = New System.Windows.Forms.CheckBox()
        Me.cb_fr2 = New System.Windows.Forms.CheckBox()
        Me.cb_do2 = New System.Windows.Forms.CheckBox()
        Me.cb_mi2 = New System.Windows.Forms.CheckBox()
        Me.cb_di2 = New System.Windows.Forms.CheckBox()
        Me.cb_mo2 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.emailVonOuput2 = New System.Windows.Forms.TextBox()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.buttonLadenOutput2 = New System.Windows.Forms.Button()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.zeitOutput2_von = New System.Windows.Forms.ComboBox()
        Me.wtOutput2_bis = New System.Windows.Forms.ComboBox()
        Me.wtOutput2_von = New System.Windows.Forms.ComboBox()
        Me.zeitOutput2_bis = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bodyOuput2 = New System.Windows.Forms.TextBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.subjectOuput2 = New System.Windows.Forms.TextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.emailOutput2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.email_crypt_nein = New System.Windows.Forms.RadioButton()
        Me.email_crypt_ja = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.emailinhalt = New System.Windows.Forms.TextBox()
        Me.labelbox2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.emailbetreff = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.emailport = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.email_an = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.emailkennwort = New System.Windows.Forms.TextBox()
        Me.emailanmeldename = New System.Windows.Forms.TextBox()
        Me.emailserver = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.email_anhang_inhalt = New System.Windows.Forms.RichTextBox()
        Me.checkIP = New System.Windows.Forms.Timer(Me.components)
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.timer_checkAktiv = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.remindanzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe Script", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Email zu Email"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.zeitInput_bis_min)
        Me.GroupBox1.Controls.Add(Me.zeitInput_von_min)
        Me.GroupBox1.Controls.Add(Me.zeitInput_von)
        Me.GroupBox1.Controls.Add(Me.wtInput_bis)
        Me.GroupBox1.Controls.Add(Me.wtInput_von)
        Me.GroupBox1.Controls.Add(Me.zeitInput_bis)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.emailInput)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(523, 80)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Email des Absenders (Email welche die Aktion auslöst)"
        '
        'zeitInput_bis_min
        '
        Me.zeitInput_bis_min.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitInput_bis_min.FormattingEnabled = True
        Me.zeitInput_bis_min.Location = New System.Drawing.Point(470, 45)
        Me.zeitInput_bis_min.Name = "zeitInput_bis_min"
        Me.zeitInput_bis_min.Size = New System.Drawing.Size(38, 21)
        Me.zeitInput_bis_min.TabIndex = 36
        '
        'zeitInput_von_min
        '
        Me.zeitInput_von_min.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitInput_von_min.FormattingEnabled = True
        Me.zeitInput_von_min.Location = New System.Drawing.Point(273, 45)
        Me.zeitInput_von_min.Name = "zeitInput_von_min"
        Me.zeitInput_von_min.Size = New System.Drawing.Size(38, 21)
        Me.zeitInput_von_min.TabIndex = 35
        '
        'zeitInput_von
        '
        Me.zeitInput_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitInput_von.FormattingEnabled = True
        Me.zeitInput_von.Location = New System.Drawing.Point(233, 45)
        Me.zeitInput_von.Name = "zeitInput_von"
        Me.zeitInput_von.Size = New System.Drawing.Size(38, 21)
        Me.zeitInput_von.TabIndex = 34
        '
        'wtInput_bis
        '
        Me.wtInput_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wtInput_bis.FormattingEnabled = True
        Me.wtInput_bis.Location = New System.Drawing.Point(342, 45)
        Me.wtInput_bis.Name = "wtInput_bis"
        Me.wtInput_bis.Size = New System.Drawing.Size(85, 21)
        Me.wtInput_bis.TabIndex = 33
        '
        'wtInput_von
        '
        Me.wtInput_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wtInput_von.FormattingEnabled = True
        Me.wtInput_von.Location = New System.Drawing.Point(146, 45)
        Me.wtInput_von.Name = "wtInput_von"
        Me.wtInput_von.Size = New System.Drawing.Size(85, 21)
        Me.wtInput_von.TabIndex = 32
        '
        'zeitInput_bis
        '
        Me.zeitInput_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitInput_bis.FormattingEnabled = True
        Me.zeitInput_bis.Location = New System.Drawing.Point(430, 45)
        Me.zeitInput_bis.Name = "zeitInput_bis"
        Me.zeitInput_bis.Size = New System.Drawing.Size(38, 21)
        Me.zeitInput_bis.TabIndex = 30
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(315, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "bis:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(108, 49)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(28, 13)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "von:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(19, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(81, 13)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "ZR der Aktivität"
        '
        'emailInput
        '
        Me.emailInput.Location = New System.Drawing.Point(166, 19)
        Me.emailInput.Name = "emailInput"
        Me.emailInput.Size = New System.Drawing.Size(343, 20)
        Me.emailInput.TabIndex = 16
        Me.emailInput.Text = "info@firma.example"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Name der Email:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.zeitOutput1_von_min)
        Me.GroupBox2.Controls.Add(Me.zeitOutput1_bis_min)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.buttonLadenOutput1)
        Me.GroupBox2.Controls.Add(Me.emailVonOuput1)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.anhOutput1_ueb_no)
        Me.GroupBox2.Controls.Add(Me.anhOutput1_ueb)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.zeitOutput1_von)
        Me.GroupBox2.Controls.Add(Me.wtOutput1_bis)
        Me.GroupBox2.Controls.Add(Me.wtOutput1_von)
        Me.GroupBox2.Controls.Add(Me.zeitOutput1_bis)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.bodyOuput1)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.subjectOuput1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.emailOutput1)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(523, 188)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Email1 der Aktion"
        '
        'zeitOutput1_von_min
        '
        Me.zeitOutput1_von_min.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput1_von_min.FormattingEnabled = True
        Me.zeitOutput1_von_min.Location = New System.Drawing.Point(274, 40)
        Me.zeitOutput1_von_min.Name = "zeitOutput1_von_min"
        Me.zeitOutput1_von_min.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput1_von_min.TabIndex = 51
        '
        'zeitOutput1_bis_min
        '
        Me.zeitOutput1_bis_min.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput1_bis_min.FormattingEnabled = True
        Me.zeitOutput1_bis_min.Location = New System.Drawing.Point(470, 40)
        Me.zeitOutput1_bis_min.Name = "zeitOutput1_bis_min"
        Me.zeitOutput1_bis_min.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput1_bis_min.TabIndex = 50
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_so)
        Me.Panel1.Controls.Add(Me.cb_sa)
        Me.Panel1.Controls.Add(Me.cb_fr)
        Me.Panel1.Controls.Add(Me.cb_do)
        Me.Panel1.Controls.Add(Me.cb_mi)
        Me.Panel1.Controls.Add(Me.cb_di)
        Me.Panel1.Controls.Add(Me.cb_mo)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Location = New System.Drawing.Point(19, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 29)
        Me.Panel1.TabIndex = 49
        '
        'cb_so
        '
        Me.cb_so.AutoSize = True
        Me.cb_so.Location = New System.Drawing.Point(454, 6)
        Me.cb_so.Name = "cb_so"
        Me.cb_so.Size = New System.Drawing.Size(39, 17)
        Me.cb_so.TabIndex = 7
        Me.cb_so.Text = "So"
        Me.cb_so.UseVisualStyleBackColor = True
        '
        'cb_sa
        '
        Me.cb_sa.AutoSize = True
        Me.cb_sa.Location = New System.Drawing.Point(409, 6)
        Me.cb_sa.Name = "cb_sa"
        Me.cb_sa.Size = New System.Drawing.Size(39, 17)
        Me.cb_sa.TabIndex = 6
        Me.cb_sa.Text = "Sa"
        Me.cb_sa.UseVisualStyleBackColor = True
        '
        'cb_fr
        '
        Me.cb_fr.AutoSize = True
        Me.cb_fr.Location = New System.Drawing.Point(364, 6)
        Me.cb_fr.Name = "cb_fr"
        Me.cb_fr.Size = New System.Drawing.Size(35, 17)
        Me.cb_fr.TabIndex = 5
        Me.cb_fr.Text = "Fr"
        Me.cb_fr.UseVisualStyleBackColor = True
        '
        'cb_do
        '
        Me.cb_do.AutoSize = True
        Me.cb_do.Location = New System.Drawing.Point(319, 6)
        Me.cb_do.Name = "cb_do"
        Me.cb_do.Size = New System.Drawing.Size(40, 17)
        Me.cb_do.TabIndex = 4
        Me.cb_do.Text = "Do"
        Me.cb_do.UseVisualStyleBackColor = True
        '
        'cb_mi
        '
        Me.cb_mi.AutoSize = True
        Me.cb_mi.Location = New System.Drawing.Point(274, 6)
        Me.cb_mi.Name = "cb_mi"
        Me.cb_mi.Size = New System.Drawing.Size(37, 17)
        Me.cb_mi.TabIndex = 3
        Me.cb_mi.Text = "Mi"
        Me.cb_mi.UseVisualStyleBackColor = True
        '
        'cb_di
        '
        Me.cb_di.AutoSize = True
        Me.cb_di.Location = New System.Drawing.Point(229, 6)
        Me.cb_di.Name = "cb_di"
        Me.cb_di.Size = New System.Drawing.Size(36, 17)
        Me.cb_di.TabIndex = 2
        Me.cb_di.Text = "Di"
        Me.cb_di.UseVisualStyleBackColor = True
        '
        'cb_mo
        '
        Me.cb_mo.AutoSize = True
        Me.cb_mo.Location = New System.Drawing.Point(184, 6)
        Me.cb_mo.Name = "cb_mo"
        Me.cb_mo.Size = New System.Drawing.Size(41, 17)
        Me.cb_mo.TabIndex = 1
        Me.cb_mo.Text = "Mo"
        Me.cb_mo.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(147, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "außer:"
        '
        'buttonLadenOutput1
        '
        Me.buttonLadenOutput1.Location = New System.Drawing.Point(432, 135)
        Me.buttonLadenOutput1.Name = "buttonLadenOutput1"
        Me.buttonLadenOutput1.Size = New System.Drawing.Size(75, 23)
        Me.buttonLadenOutput1.TabIndex = 48
        Me.buttonLadenOutput1.Text = "laden"
        Me.buttonLadenOutput1.UseVisualStyleBackColor = True
        '
        'emailVonOuput1
        '
        Me.emailVonOuput1.Location = New System.Drawing.Point(266, 89)
        Me.emailVonOuput1.Name = "emailVonOuput1"
        Me.emailVonOuput1.Size = New System.Drawing.Size(241, 20)
        Me.emailVonOuput1.TabIndex = 47
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(198, 91)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton12.TabIndex = 46
        Me.RadioButton12.Text = "Ändern:"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(102, 91)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton13.TabIndex = 45
        Me.RadioButton13.Text = "Übernehmen"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Email (von):"
        '
        'anhOutput1_ueb_no
        '
        Me.anhOutput1_ueb_no.AutoSize = True
        Me.anhOutput1_ueb_no.Location = New System.Drawing.Point(198, 162)
        Me.anhOutput1_ueb_no.Name = "anhOutput1_ueb_no"
        Me.anhOutput1_ueb_no.Size = New System.Drawing.Size(112, 17)
        Me.anhOutput1_ueb_no.TabIndex = 43
        Me.anhOutput1_ueb_no.Text = "nicht Übernehmen"
        Me.anhOutput1_ueb_no.UseVisualStyleBackColor = True
        '
        'anhOutput1_ueb
        '
        Me.anhOutput1_ueb.AutoSize = True
        Me.anhOutput1_ueb.Location = New System.Drawing.Point(102, 162)
        Me.anhOutput1_ueb.Name = "anhOutput1_ueb"
        Me.anhOutput1_ueb.Size = New System.Drawing.Size(86, 17)
        Me.anhOutput1_ueb.TabIndex = 42
        Me.anhOutput1_ueb.Text = "Übernehmen"
        Me.anhOutput1_ueb.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Anhang:"
        '
        'zeitOutput1_von
        '
        Me.zeitOutput1_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput1_von.FormattingEnabled = True
        Me.zeitOutput1_von.Location = New System.Drawing.Point(234, 40)
        Me.zeitOutput1_von.Name = "zeitOutput1_von"
        Me.zeitOutput1_von.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput1_von.TabIndex = 40
        '
        'wtOutput1_bis
        '
        Me.wtOutput1_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wtOutput1_bis.FormattingEnabled = True
        Me.wtOutput1_bis.Location = New System.Drawing.Point(341, 40)
        Me.wtOutput1_bis.Name = "wtOutput1_bis"
        Me.wtOutput1_bis.Size = New System.Drawing.Size(85, 21)
        Me.wtOutput1_bis.TabIndex = 39
        '
        'wtOutput1_von
        '
        Me.wtOutput1_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wtOutput1_von.FormattingEnabled = True
        Me.wtOutput1_von.Location = New System.Drawing.Point(147, 40)
        Me.wtOutput1_von.Name = "wtOutput1_von"
        Me.wtOutput1_von.Size = New System.Drawing.Size(85, 21)
        Me.wtOutput1_von.TabIndex = 38
        '
        'zeitOutput1_bis
        '
        Me.zeitOutput1_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput1_bis.FormattingEnabled = True
        Me.zeitOutput1_bis.Location = New System.Drawing.Point(430, 40)
        Me.zeitOutput1_bis.Name = "zeitOutput1_bis"
        Me.zeitOutput1_bis.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput1_bis.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(315, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "bis:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(112, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "von:"
        '
        'bodyOuput1
        '
        Me.bodyOuput1.Enabled = False
        Me.bodyOuput1.Location = New System.Drawing.Point(266, 137)
        Me.bodyOuput1.Name = "bodyOuput1"
        Me.bodyOuput1.Size = New System.Drawing.Size(160, 20)
        Me.bodyOuput1.TabIndex = 30
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(198, 138)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton3.TabIndex = 29
        Me.RadioButton3.Text = "Ändern:"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(102, 138)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton4.TabIndex = 28
        Me.RadioButton4.Text = "Übernehmen"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'subjectOuput1
        '
        Me.subjectOuput1.Location = New System.Drawing.Point(266, 112)
        Me.subjectOuput1.Name = "subjectOuput1"
        Me.subjectOuput1.Size = New System.Drawing.Size(241, 20)
        Me.subjectOuput1.TabIndex = 27
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(198, 113)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton2.TabIndex = 26
        Me.RadioButton2.Text = "Ändern:"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(102, 113)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.Text = "Übernehmen"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(18, 139)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(36, 13)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "Inhalt:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 115)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 13)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "Bemerkung:"
        '
        'emailOutput1
        '
        Me.emailOutput1.Location = New System.Drawing.Point(169, 14)
        Me.emailOutput1.Name = "emailOutput1"
        Me.emailOutput1.Size = New System.Drawing.Size(340, 20)
        Me.emailOutput1.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "ZR der Aktivität:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Name der Email (an) :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.zeitOutput2_von_min)
        Me.GroupBox3.Controls.Add(Me.zeitOutput2_bis_min)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.RadioButton16)
        Me.GroupBox3.Controls.Add(Me.RadioButton9)
        Me.GroupBox3.Controls.Add(Me.emailVonOuput2)
        Me.GroupBox3.Controls.Add(Me.RadioButton14)
        Me.GroupBox3.Controls.Add(Me.RadioButton15)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.buttonLadenOutput2)
        Me.GroupBox3.Controls.Add(Me.RadioButton10)
        Me.GroupBox3.Controls.Add(Me.RadioButton11)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.zeitOutput2_von)
        Me.GroupBox3.Controls.Add(Me.wtOutput2_bis)
        Me.GroupBox3.Controls.Add(Me.wtOutput2_von)
        Me.GroupBox3.Controls.Add(Me.zeitOutput2_bis)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.bodyOuput2)
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Controls.Add(Me.RadioButton6)
        Me.GroupBox3.Controls.Add(Me.subjectOuput2)
        Me.GroupBox3.Controls.Add(Me.RadioButton7)
        Me.GroupBox3.Controls.Add(Me.RadioButton8)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.emailOutput2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 334)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(523, 215)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Email2 der Aktion"
        '
        'zeitOutput2_von_min
        '
        Me.zeitOutput2_von_min.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput2_von_min.FormattingEnabled = True
        Me.zeitOutput2_von_min.Location = New System.Drawing.Point(274, 61)
        Me.zeitOutput2_von_min.Name = "zeitOutput2_von_min"
        Me.zeitOutput2_von_min.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput2_von_min.TabIndex = 58
        '
        'zeitOutput2_bis_min
        '
        Me.zeitOutput2_bis_min.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput2_bis_min.FormattingEnabled = True
        Me.zeitOutput2_bis_min.Location = New System.Drawing.Point(469, 61)
        Me.zeitOutput2_bis_min.Name = "zeitOutput2_bis_min"
        Me.zeitOutput2_bis_min.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput2_bis_min.TabIndex = 57
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_so2)
        Me.Panel2.Controls.Add(Me.cb_sa2)
        Me.Panel2.Controls.Add(Me.cb_fr2)
        Me.Panel2.Controls.Add(Me.cb_do2)
        Me.Panel2.Controls.Add(Me.cb_mi2)
        Me.Panel2.Controls.Add(Me.cb_di2)
        Me.Panel2.Controls.Add(Me.cb_mo2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(16, 84)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(490, 29)
        Me.Panel2.TabIndex = 56
        '
        'cb_so2
        '
        Me.cb_so2.AutoSize = True
        Me.cb_so2.Location = New System.Drawing.Point(454, 6)
        Me.cb_so2.Name = "cb_so2"
        Me.cb_so2.Size = New System.Drawing.Size(39, 17)
        Me.cb_so2.TabIndex = 7
        Me.cb_so2.Text = "So"
        Me.cb_so2.UseVisualStyleBackColor = True
        '
        'cb_sa2
        '
        Me.cb_sa2.AutoSize = True
        Me.cb_sa2.Location = New System.Drawing.Point(409, 6)
        Me.cb_sa2.Name = "cb_sa2"
        Me.cb_sa2.Size = New System.Drawing.Size(39, 17)
        Me.cb_sa2.TabIndex = 6
        Me.cb_sa2.Text = "Sa"
        Me.cb_sa2.UseVisualStyleBackColor = True
        '
        'cb_fr2
        '
        Me.cb_fr2.AutoSize = True
        Me.cb_fr2.Location = New System.Drawing.Point(364, 6)
        Me.cb_fr2.Name = "cb_fr2"
        Me.cb_fr2.Size = New System.Drawing.Size(35, 17)
        Me.cb_fr2.TabIndex = 5
        Me.cb_fr2.Text = "Fr"
        Me.cb_fr2.UseVisualStyleBackColor = True
        '
        'cb_do2
        '
        Me.cb_do2.AutoSize = True
        Me.cb_do2.Location = New System.Drawing.Point(319, 6)
        Me.cb_do2.Name = "cb_do2"
        Me.cb_do2.Size = New System.Drawing.Size(40, 17)
        Me.cb_do2.TabIndex = 4
        Me.cb_do2.Text = "Do"
        Me.cb_do2.UseVisualStyleBackColor = True
        '
        'cb_mi2
        '
        Me.cb_mi2.AutoSize = True
        Me.cb_mi2.Location = New System.Drawing.Point(274, 6)
        Me.cb_mi2.Name = "cb_mi2"
        Me.cb_mi2.Size = New System.Drawing.Size(37, 17)
        Me.cb_mi2.TabIndex = 3
        Me.cb_mi2.Text = "Mi"
        Me.cb_mi2.UseVisualStyleBackColor = True
        '
        'cb_di2
        '
        Me.cb_di2.AutoSize = True
        Me.cb_di2.Location = New System.Drawing.Point(229, 6)
        Me.cb_di2.Name = "cb_di2"
        Me.cb_di2.Size = New System.Drawing.Size(36, 17)
        Me.cb_di2.TabIndex = 2
        Me.cb_di2.Text = "Di"
        Me.cb_di2.UseVisualStyleBackColor = True
        '
        'cb_mo2
        '
        Me.cb_mo2.AutoSize = True
        Me.cb_mo2.Location = New System.Drawing.Point(184, 6)
        Me.cb_mo2.Name = "cb_mo2"
        Me.cb_mo2.Size = New System.Drawing.Size(41, 17)
        Me.cb_mo2.TabIndex = 1
        Me.cb_mo2.Text = "Mo"
        Me.cb_mo2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "außer:"
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(176, 34)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(125, 17)
        Me.RadioButton16.TabIndex = 55
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "Zeitraum der Aktivität"
        Me.RadioButton16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(20, 34)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton9.TabIndex = 54
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "wenn Email1 nicht aktiv ist"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'emailVonOuput2
        '
        Me.emailVonOuput2.Location = New System.Drawing.Point(268, 115)
        Me.emailVonOuput2.Name = "emailVonOuput2"
        Me.emailVonOuput2.Size = New System.Drawing.Size(241, 20)
        Me.emailVonOuput2.TabIndex = 53
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(198, 118)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton14.TabIndex = 52
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "Ändern:"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(102, 118)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton15.TabIndex = 51
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "Übernehmen"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 121)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Email (von):"
        '
        'buttonLadenOutput2
        '
        Me.buttonLadenOutput2.Location = New System.Drawing.Point(434, 163)
        Me.buttonLadenOutput2.Name = "buttonLadenOutput2"
        Me.buttonLadenOutput2.Size = New System.Drawing.Size(75, 23)
        Me.buttonLadenOutput2.TabIndex = 49
        Me.buttonLadenOutput2.Text = "laden"
        Me.buttonLadenOutput2.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(198, 189)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(112, 17)
        Me.RadioButton10.TabIndex = 47
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "nicht Übernehmen"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(102, 189)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton11.TabIndex = 46
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Übernehmen"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Anhang:"
        '
        'zeitOutput2_von
        '
        Me.zeitOutput2_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput2_von.FormattingEnabled = True
        Me.zeitOutput2_von.Location = New System.Drawing.Point(235, 61)
        Me.zeitOutput2_von.Name = "zeitOutput2_von"
        Me.zeitOutput2_von.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput2_von.TabIndex = 44
        '
        'wtOutput2_bis
        '
        Me.wtOutput2_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wtOutput2_bis.FormattingEnabled = True
        Me.wtOutput2_bis.Location = New System.Drawing.Point(342, 61)
        Me.wtOutput2_bis.Name = "wtOutput2_bis"
        Me.wtOutput2_bis.Size = New System.Drawing.Size(85, 21)
        Me.wtOutput2_bis.TabIndex = 43
        '
        'wtOutput2_von
        '
        Me.wtOutput2_von.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wtOutput2_von.FormattingEnabled = True
        Me.wtOutput2_von.Location = New System.Drawing.Point(148, 61)
        Me.wtOutput2_von.Name = "wtOutput2_von"
        Me.wtOutput2_von.Size = New System.Drawing.Size(85, 21)
        Me.wtOutput2_von.TabIndex = 42
        '
        'zeitOutput2_bis
        '
        Me.zeitOutput2_bis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zeitOutput2_bis.FormattingEnabled = True
        Me.zeitOutput2_bis.Location = New System.Drawing.Point(429, 61)
        Me.zeitOutput2_bis.Name = "zeitOutput2_bis"
        Me.zeitOutput2_bis.Size = New System.Drawing.Size(38, 21)
        Me.zeitOutput2_bis.TabIndex = 41
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(315, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "bis:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(112, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "von:"
        '
        'bodyOuput2
        '
        Me.bodyOuput2.Enabled = False
        Me.bodyOuput2.Location = New System.Drawing.Point(268, 166)
        Me.bodyOuput2.Name = "bodyOuput2"
        Me.bodyOuput2.Size = New System.Drawing.Size(158, 20)
        Me.bodyOuput2.TabIndex = 38
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(198, 166)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton5.TabIndex = 37
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Ändern:"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(102, 166)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton6.TabIndex = 36
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Übernehmen"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'subjectOuput2
        '
        Me.subjectOuput2.Location = New System.Drawing.Point(268, 140)
        Me.subjectOuput2.Name = "subjectOuput2"
        Me.subjectOuput2.Size = New System.Drawing.Size(241, 20)
        Me.subjectOuput2.TabIndex = 35
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(198, 143)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton7.TabIndex = 34
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Ändern:"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(102, 143)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton8.TabIndex = 33
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Übernehmen"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 168)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(36, 13)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Inhalt:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(17, 145)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 13)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Bemerkung:"
        '
        'emailOutput2
        '
        Me.emailOutput2.Location = New System.Drawing.Point(169, 12)
        Me.emailOutput2.Name = "emailOutput2"
        Me.emailOutput2.Size = New System.Drawing.Size(340, 20)
        Me.emailOutput2.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Name der Email:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(289, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(413, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Beenden"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(630, 581)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.RichTextBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(622, 555)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Start/Willkommen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(373, 443)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox2.TabIndex = 19
        Me.CheckBox2.Text = "Programm verstecken"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(189, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = "autom. Start"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Font = New System.Drawing.Font("Segoe Print", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(11, 58)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(605, 159)
        Me.RichTextBox2.TabIndex = 17
        Me.RichTextBox2.Text = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox11.Controls.Add(Me.Button11)
        Me.GroupBox11.Controls.Add(Me.TextBox2)
        Me.GroupBox11.Location = New System.Drawing.Point(11, 486)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(333, 59)
        Me.GroupBox11.TabIndex = 16
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Pfad für WWW-Root"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(240, 20)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "Pfad suchen"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(6, 23)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(219, 20)
        Me.TextBox2.TabIndex = 2
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox10.Controls.Add(Me.Button10)
        Me.GroupBox10.Controls.Add(Me.TextBox1)
        Me.GroupBox10.Location = New System.Drawing.Point(11, 423)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(333, 59)
        Me.GroupBox10.TabIndex = 15
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Email_sendDatei suchen"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(228, 22)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(87, 23)
        Me.Button10.TabIndex = 11
        Me.Button10.Text = "Datei suchen"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(6, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(219, 20)
        Me.TextBox1.TabIndex = 2
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(448, 522)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 14
        Me.Button7.Text = "Speichern"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Location = New System.Drawing.Point(11, 235)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(333, 59)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "IP im LAN (192.168.X.X)"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(6, 25)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(219, 20)
        Me.TextBox10.TabIndex = 2
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox9.Controls.Add(Me.email_crypt_nein)
        Me.GroupBox9.Controls.Add(Me.email_crypt_ja)
        Me.GroupBox9.Location = New System.Drawing.Point(356, 360)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(167, 59)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Emails verschlüsselt ablegen"
        '
        'email_crypt_nein
        '
        Me.email_crypt_nein.AutoSize = True
        Me.email_crypt_nein.Checked = True
        Me.email_crypt_nein.Location = New System.Drawing.Point(74, 20)
        Me.email_crypt_nein.Name = "email_crypt_nein"
        Me.email_crypt_nein.Size = New System.Drawing.Size(45, 17)
        Me.email_crypt_nein.TabIndex = 1
        Me.email_crypt_nein.TabStop = True
        Me.email_crypt_nein.Text = "nein"
        Me.email_crypt_nein.UseVisualStyleBackColor = True
        '
        'email_crypt_ja
        '
        Me.email_crypt_ja.AutoSize = True
        Me.email_crypt_ja.Location = New System.Drawing.Point(10, 20)
        Me.email_crypt_ja.Name = "email_crypt_ja"
        Me.email_crypt_ja.Size = New System.Drawing.Size(33, 17)
        Me.email_crypt_ja.TabIndex = 0
        Me.email_crypt_ja.Text = "ja"
        Me.email_crypt_ja.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox8.Controls.Add(Me.Button6)
        Me.GroupBox8.Controls.Add(Me.TextBox5)
        Me.GroupBox8.Location = New System.Drawing.Point(11, 360)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(333, 59)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Pfad für Protokolldateien"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(240, 20)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = "Pfad suchen"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(6, 23)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(219, 20)
        Me.TextBox5.TabIndex = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Khaki
        Me.GroupBox7.Controls.Add(Me.Button5)
        Me.GroupBox7.Controls.Add(Me.TextBox4)
        Me.GroupBox7.Location = New System.Drawing.Point(11, 297)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(333, 59)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Pfad für Emailablage"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(240, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "Pfad suchen"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(6, 25)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(219, 20)
        Me.TextBox4.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(622, 555)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Zeitplaner/Einstelungen"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(535, 526)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(81, 23)
        Me.Button8.TabIndex = 6
        Me.Button8.Text = "Speichern"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe Script", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(418, 25)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Wann soll welcher Auftrag, wie ausgeführt werden"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox7)
        Me.TabPage3.Controls.Add(Me.RichTextBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(622, 555)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "SMTP-Einstellungen"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.ErrorImage = CType(resources.GetObject("PictureBox7.ErrorImage"), System.Drawing.Image)
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.InitialImage = CType(resources.GetObject("PictureBox7.InitialImage"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(319, 230)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(242, 162)
        Me.PictureBox7.TabIndex = 12
        Me.PictureBox7.TabStop = False
        '
        'RichTextBox5
        '
        Me.RichTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox5.Location = New System.Drawing.Point(327, 94)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(172, 190)
        Me.RichTextBox5.TabIndex = 11
        Me.RichTextBox5.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.emailinhalt)
        Me.GroupBox4.Controls.Add(Me.labelbox2)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.emailbetreff)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.emailport)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.email_an)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.emailkennwort)
        Me.GroupBox4.Controls.Add(Me.emailanmeldename)
        Me.GroupBox4.Controls.Add(Me.emailserver)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 46)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(291, 309)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "SMTP-Daten"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(234, 13)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "( eMail bei der das SMTP-Konto eingerichtet ist )"
        '
        'emailinhalt
        '
        Me.emailinhalt.Location = New System.Drawing.Point(119, 209)
        Me.emailinhalt.Name = "emailinhalt"
        Me.emailinhalt.Size = New System.Drawing.Size(159, 20)
        Me.emailinhalt.TabIndex = 22
        '
        'labelbox2
        '
        Me.labelbox2.AutoSize = True
        Me.labelbox2.Location = New System.Drawing.Point(6, 211)
        Me.labelbox2.Name = "labelbox2"
        Me.labelbox2.Size = New System.Drawing.Size(99, 13)
        Me.labelbox2.TabIndex = 21
        Me.labelbox2.Text = "Inhalt (nur für Test):"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(205, 271)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 23)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "TEST"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'emailbetreff
        '
        Me.emailbetreff.Location = New System.Drawing.Point(119, 183)
        Me.emailbetreff.Name = "emailbetreff"
        Me.emailbetreff.Size = New System.Drawing.Size(159, 20)
        Me.emailbetreff.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 185)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Betreff (nur für Test):"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(168, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "( voreingestellt 25 )"
        '
        'emailport
        '
        Me.emailport.AcceptsReturn = True
        Me.emailport.Location = New System.Drawing.Point(119, 57)
        Me.emailport.Name = "emailport"
        Me.emailport.Size = New System.Drawing.Size(43, 20)
        Me.emailport.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 62)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "eMail-Port:"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 273)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(69, 21)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "speichern"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'email_an
        '
        Me.email_an.Location = New System.Drawing.Point(119, 155)
        Me.email_an.Name = "email_an"
        Me.email_an.Size = New System.Drawing.Size(159, 20)
        Me.email_an.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 156)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "eMail :"
        '
        'emailkennwort
        '
        Me.emailkennwort.Location = New System.Drawing.Point(119, 107)
        Me.emailkennwort.Name = "emailkennwort"
        Me.emailkennwort.PasswordChar = "*"c
        Me.emailkennwort.Size = New System.Drawing.Size(159, 20)
        Me.emailkennwort.TabIndex = 9
        '
        'emailanmeldename
        '
        Me.emailanmeldename.Location = New System.Drawing.Point(119, 83)
        Me.emailanmeldename.Name = "emailanmeldename"
        Me.emailanmeldename.Size = New System.Drawing.Size(159, 20)
        Me.emailanmeldename.TabIndex = 8
        '
        'emailserver
        '
        Me.emailserver.AcceptsReturn = True
        Me.emailserver.Location = New System.Drawing.Point(119, 32)
        Me.emailserver.Name = "emailserver"
        Me.emailserver.Size = New System.Drawing.Size(159, 20)
        Me.emailserver.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Anmelde-Name:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 111)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(99, 13)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Anmelde-Kennwort:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 38)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "eMail-Server:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe Script", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(555, 25)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Welcher SMTP soll für die Weiterleitung der Email genutzt werden"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(622, 555)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Hilfe/Info"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.WebBrowser2)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.PictureBox9)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.PictureBox3)
        Me.GroupBox5.Controls.Add(Me.PictureBox4)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(579, 402)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Hilfe/Info"
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(4, 29)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScrollBarsEnabled = False
        Me.WebBrowser2.Size = New System.Drawing.Size(568, 250)
        Me.WebBrowser2.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(405, 365)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "an:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(428, 365)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "spenden@firma.example"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(246, 329)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(153, 49)
        Me.PictureBox9.TabIndex = 12
        Me.PictureBox9.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 351)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(177, 13)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Mit folgenden Email-Clients getestet:"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(42, 367)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 23)
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(14, 367)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(22, 23)
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(964, 34)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(351, 459)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = ""
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(711, 34)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(247, 459)
        Me.ListBox1.TabIndex = 0
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(672, 567)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "startTest"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'email_anhang_inhalt
        '
        Me.email_anhang_inhalt.Location = New System.Drawing.Point(672, 202)
        Me.email_anhang_inhalt.Name = "email_anhang_inhalt"
        Me.email_anhang_inhalt.Size = New System.Drawing.Size(561, 340)
        Me.email_anhang_inhalt.TabIndex = 0
        Me.email_anhang_inhalt.Text = ""
        '
        'checkIP
        '
        Me.checkIP.Enabled = True
        Me.checkIP.Interval = 5000
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'timer_checkAktiv
        '
        Me.timer_checkAktiv.Enabled = True
        Me.timer_checkAktiv.Interval = 60000
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.White
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.remindanzeigenToolStripMenuItem, Me.ProgrammBeendenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 48)
        '
        'remindanzeigenToolStripMenuItem
        '
        Me.remindanzeigenToolStripMenuItem.Name = "remindanzeigenToolStripMenuItem"
        Me.remindanzeigenToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.remindanzeigenToolStripMenuItem.Text = "email2email-anzeigen"
        '
        'ProgrammBeendenToolStripMenuItem
        '
        Me.ProgrammBeendenToolStripMenuItem.Name = "ProgrammBeendenToolStripMenuItem"
        Me.ProgrammBeendenToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ProgrammBeendenToolStripMenuItem.Text = "programm beenden"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 613)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.email_anhang_inhalt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "email2email"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents emailInput As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents zeitOutput1_bis As System.Windows.Forms.ComboBox
    Friend WithEvents zeitInput_bis As System.Windows.Forms.ComboBox
    Friend WithEvents wtInput_bis As System.Windows.Forms.ComboBox
    Friend WithEvents wtInput_von As System.Windows.Forms.ComboBox
    Friend WithEvents zeitInput_von As System.Windows.Forms.ComboBox
    Friend WithEvents zeitInput_von_min As System.Windows.Forms.ComboBox
    Friend WithEvents zeitInput_bis_min As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents emailOutput2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents emailOutput1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents bodyOuput2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents subjectOuput2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents bodyOuput1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents subjectOuput1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents zeitOutput2_von As System.Windows.Forms.ComboBox
    Friend WithEvents wtOutput2_bis As System.Windows.Forms.ComboBox
    Friend WithEvents wtOutput2_von As System.Windows.Forms.ComboBox
    Friend WithEvents zeitOutput2_bis As System.Windows.Forms.ComboBox
    Friend WithEvents zeitOutput1_von As System.Windows.Forms.ComboBox
    Friend WithEvents wtOutput1_bis As System.Windows.Forms.ComboBox
    Friend WithEvents wtOutput1_von As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents buttonLadenOutput2 As System.Windows.Forms.Button
    Friend WithEvents anhOutput1_ueb_no As System.Windows.Forms.RadioButton
    Friend WithEvents anhOutput1_ueb As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents buttonLadenOutput1 As System.Windows.Forms.Button
    Friend WithEvents emailVonOuput1 As System.Windows.Forms.TextBox
    Friend WithEvents emailVonOuput2 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents emailbetreff As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents emailport As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents email_an As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents emailkennwort As System.Windows.Forms.TextBox
    Friend WithEvents emailanmeldename As System.Windows.Forms.TextBox
    Friend WithEvents emailserver As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents labelbox2 As System.Windows.Forms.Label
    Friend WithEvents emailinhalt As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cb_mo As System.Windows.Forms.CheckBox
    Friend WithEvents cb_di As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mi As System.Windows.Forms.CheckBox
    Friend WithEvents cb_do As System.Windows.Forms.CheckBox
    Friend WithEvents cb_fr As System.Windows.Forms.CheckBox
    Friend WithEvents cb_sa As System.Windows.Forms.CheckBox
    Friend WithEvents cb_so As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cb_so2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_sa2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_fr2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_do2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mi2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_di2 As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mo2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents zeitOutput1_von_min As System.Windows.Forms.ComboBox
    Friend WithEvents zeitOutput1_bis_min As System.Windows.Forms.ComboBox
    Friend WithEvents zeitOutput2_von_min As System.Windows.Forms.ComboBox
    Friend WithEvents zeitOutput2_bis_min As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents email_anhang_inhalt As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents checkIP As System.Windows.Forms.Timer
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher
    Friend WithEvents timer_checkAktiv As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents remindanzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents email_crypt_nein As System.Windows.Forms.RadioButton
    Friend WithEvents email_crypt_ja As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser

End Class
