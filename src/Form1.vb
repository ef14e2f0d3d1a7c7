Option Strict Off
Option Explicit On

Imports System.IO
Imports ICSharpCode.SharpZipLib.Checksum
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Security.Cryptography


Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MainMenu1 carries one "File" menu (MenuItem6) whose only entry is "Exit" (MenuItem7). It
    ''' reaches the window only through the final Me.Menu assignment in InitializeComponent.
    ''' WithEvents lets Handles clauses on any of these fields bind to their events.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' TabControl1 is the top-level container, and its pages appear in the order they are added:
    ''' Zip, GZip, Tar, BZip2, Crypto, Log. Each of the first five pages holds a nested TabControl
    ''' with a compress or encrypt page and an extract or decrypt page, so there are two levels of
    ''' tabs.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Button29 reads "Add Directory" and shares row y=80 with Button1 ("Add files").
    ''' </summary>
    Friend WithEvents Button29 As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox2 ("Remove source files") starts unchecked. Its GZip and Tar counterparts, CheckBox5
    ''' and CheckBox3, start checked.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox1 masks its input with ChrW(42), which is an asterisk. The same mask is set on
    ''' TextBox3 for the extract password.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox1 ("Passwordprotect") sits directly above the Password label and TextBox1 on the Zip
    ''' compress page.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox1 lists, in index order, 0 Less, 1 Normal, 2 Hard, 3 Maximal. InitializeComponent
    ''' selects none of them, so SelectedIndex is -1 until the user or other code picks one.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' ContextMenu1 is the right-click menu of ListBox1 and offers "Remove" (MenuItem1) and "Select
    ''' file" (MenuItem2).
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' ContextMenu2 belongs to ListBox2. MenuItem3 ("Expand") has sub-items MenuItem4 ("Selected
    ''' file") and MenuItem5 ("All files"), so MenuItem3 opens a submenu rather than acting as a
    ''' leaf.
    ''' </summary>
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox4 is disabled, so the user cannot type into it.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl6 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' RadioButton1 (TEA, checked) and RadioButton2 (XTEA) are both placed on TabPage15, so they
    ''' form one exclusive group. RadioButton4 (TEA, checked) and RadioButton3 (XTEA) on TabPage16
    ''' form a separate group, so the encrypt and decrypt choices are independent of each other.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    ''' <summary>
    ''' PictureBox1 and PictureBox2 load their images from the form's resources under the keys
    ''' "PictureBox1.Image" and "PictureBox2.Image". Renaming either key without renaming the
    ''' resource makes GetObject miss it.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Button27 As System.Windows.Forms.Button
    ''' <summary>
    ''' On the decrypt page the path box TextBox9 is left enabled, whereas the encrypt page's
    ''' TextBox6 is disabled. The decrypt path can therefore be typed as well as chosen.
    ''' </summary>
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TextBox5 fills the Log page as a multiline box with a vertical scrollbar. Its initial text
    ''' is the literal "TextBox5".
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DataGridTableStyle1 holds five text columns in order. The first column has Width 0, so it
    ''' takes no visible space. Every column shows "(null)" for null values.
    ''' </summary>
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    ''' <summary>
    ''' SaveFileDialog1 starts with the suggested file name "doc1".
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' ContextMenu3 offers "Open Directory" (MenuItem8) and "Select Directory" (MenuItem9).
    ''' </summary>
    Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' The order of calls matters: the base form is constructed, then every control field is
    ''' created and laid out, and only then is loadlog handed the finished form. Calling loadlog
    ''' earlier would give it a form whose control fields are still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Me is passed so that loadlog works against this form instance and its controls.
        loadlog(Me)
    End Sub


    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Button29 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabControl4 = New System.Windows.Forms.TabControl
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.ProgressBar5 = New System.Windows.Forms.ProgressBar
        Me.Button15 = New System.Windows.Forms.Button
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.ProgressBar6 = New System.Windows.Forms.ProgressBar
        Me.Button16 = New System.Windows.Forms.Button
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.ListBox6 = New System.Windows.Forms.ListBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.ProgressBar4 = New System.Windows.Forms.ProgressBar
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabControl5 = New System.Windows.Forms.TabControl
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.ProgressBar7 = New System.Windows.Forms.ProgressBar
        Me.Button19 = New System.Windows.Forms.Button
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.ListBox7 = New System.Windows.Forms.ListBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.ProgressBar8 = New System.Windows.Forms.ProgressBar
        Me.Button22 = New System.Windows.Forms.Button
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.ListBox8 = New System.Windows.Forms.ListBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.TabControl6 = New System.Windows.Forms.TabControl
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.ProgressBar9 = New System.Windows.Forms.ProgressBar
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MainMenu1.MenuItems.Add(Me.MenuItem6)
        Me.MenuItem6.MenuItems.Add(Me.MenuItem7)
        Me.MenuItem6.Text = "File"
        Me.MenuItem7.Text = "Exit"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(330, 272)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(322, 246)
        Me.TabPage1.Text = "Zip"
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(330, 248)
        Me.TabPage5.Controls.Add(Me.Button29)
        Me.TabPage5.Controls.Add(Me.ProgressBar1)
        Me.TabPage5.Controls.Add(Me.CheckBox2)
        Me.TabPage5.Controls.Add(Me.Button3)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.Button2)
        Me.TabPage5.Controls.Add(Me.TextBox1)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.CheckBox1)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.ComboBox1)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Controls.Add(Me.ListBox1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Size = New System.Drawing.Size(322, 222)
        Me.TabPage5.Text = "Compress files"
        Me.Button29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button29.Location = New System.Drawing.Point(120, 80)
        Me.Button29.Size = New System.Drawing.Size(104, 24)
        Me.Button29.Text = "Add Directory"
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 208)
        Me.ProgressBar1.Size = New System.Drawing.Size(216, 16)
        Me.CheckBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox2.Location = New System.Drawing.Point(8, 152)
        Me.CheckBox2.Size = New System.Drawing.Size(152, 16)
        Me.CheckBox2.Text = "Remove source files"
        Me.Button3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(8, 112)
        Me.Button3.Size = New System.Drawing.Size(104, 24)
        Me.Button3.Text = "Clear"
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label4.Location = New System.Drawing.Point(112, 8)
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.Text = "www.archivetools.example"
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.Text = "zalterenZip"
        Me.Button2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(120, 112)
        Me.Button2.Size = New System.Drawing.Size(104, 24)
        Me.Button2.Text = "Save Zip"
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(80, 184)
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(144, 21)
        Me.TextBox1.Text = ""
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(8, 184)
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.Text = "Password:"
        Me.CheckBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox1.Location = New System.Drawing.Point(8, 168)
        Me.CheckBox1.Size = New System.Drawing.Size(128, 16)
        Me.CheckBox1.Text = "Passwordprotect"
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(104, 136)
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.Text = "Compression ratio"
        Me.ComboBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ComboBox1.Items.Add("Less")
        Me.ComboBox1.Items.Add("Normal")
        Me.ComboBox1.Items.Add("Hard")
        Me.ComboBox1.Items.Add("Maximal")
        Me.ComboBox1.Location = New System.Drawing.Point(160, 152)
        Me.ComboBox1.Size = New System.Drawing.Size(64, 21)
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(8, 80)
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.Text = "Add files"
        Me.ListBox1.ContextMenu = Me.ContextMenu1
        Me.ListBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox1.Location = New System.Drawing.Point(8, 24)
        Me.ListBox1.Size = New System.Drawing.Size(216, 54)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem1)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.Text = "Remove"
        Me.MenuItem2.Text = "Select file"
        Me.TabPage6.Controls.Add(Me.ProgressBar3)
        Me.TabPage6.Controls.Add(Me.Button6)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.TextBox3)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.TextBox2)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.Button5)
        Me.TabPage6.Controls.Add(Me.Button4)
        Me.TabPage6.Controls.Add(Me.ListBox2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Size = New System.Drawing.Size(322, 222)
        Me.TabPage6.Text = "Extract files"
        Me.ProgressBar3.Location = New System.Drawing.Point(8, 208)
        Me.ProgressBar3.Size = New System.Drawing.Size(216, 16)
        Me.Button6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button6.Location = New System.Drawing.Point(120, 168)
        Me.Button6.Size = New System.Drawing.Size(104, 24)
        Me.Button6.Text = "Expand"
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(8, 160)
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.Text = "Password:"
        Me.TextBox3.Location = New System.Drawing.Point(8, 176)
        Me.TextBox3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox3.Size = New System.Drawing.Size(104, 21)
        Me.TextBox3.Text = ""
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label8.Location = New System.Drawing.Point(112, 8)
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.Text = "www.archivetools.example"
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox2.Location = New System.Drawing.Point(8, 56)
        Me.TextBox2.Size = New System.Drawing.Size(216, 21)
        Me.TextBox2.Text = ""
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(8, 0)
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.Text = "zalterenZip"
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.Text = "expand unless all."
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Size = New System.Drawing.Size(224, 16)
        Me.Label5.Text = "Select file or files to"
        Me.Button5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button5.Location = New System.Drawing.Point(120, 136)
        Me.Button5.Size = New System.Drawing.Size(104, 24)
        Me.Button5.Text = "Clear"
        Me.Button4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(8, 136)
        Me.Button4.Size = New System.Drawing.Size(104, 24)
        Me.Button4.Text = "Select Zip file"
        Me.ListBox2.ContextMenu = Me.ContextMenu2
        Me.ListBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox2.Location = New System.Drawing.Point(8, 80)
        Me.ListBox2.Size = New System.Drawing.Size(216, 54)
        Me.ContextMenu2.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem3.Text = "Expand"
        Me.MenuItem4.Text = "Selected file"
        Me.MenuItem5.Text = "All files"
        Me.TabPage2.Controls.Add(Me.TabControl4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(322, 246)
        Me.TabPage2.Text = "GZip"
        Me.TabControl4.Controls.Add(Me.TabPage9)
        Me.TabControl4.Controls.Add(Me.TabPage10)
        Me.TabControl4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(330, 248)
        Me.TabPage9.Controls.Add(Me.ProgressBar5)
        Me.TabPage9.Controls.Add(Me.Button15)
        Me.TabPage9.Controls.Add(Me.CheckBox5)
        Me.TabPage9.Controls.Add(Me.Button14)
        Me.TabPage9.Controls.Add(Me.Button13)
        Me.TabPage9.Controls.Add(Me.ListBox5)
        Me.TabPage9.Controls.Add(Me.Label16)
        Me.TabPage9.Controls.Add(Me.Label17)
        Me.TabPage9.Controls.Add(Me.Label18)
        Me.TabPage9.Location = New System.Drawing.Point(4, 4)
        Me.TabPage9.Size = New System.Drawing.Size(322, 222)
        Me.TabPage9.Text = "Compress files"
        Me.ProgressBar5.Location = New System.Drawing.Point(8, 200)
        Me.ProgressBar5.Size = New System.Drawing.Size(216, 16)
        Me.Button15.Location = New System.Drawing.Point(120, 136)
        Me.Button15.Size = New System.Drawing.Size(104, 24)
        Me.Button15.Text = "Compress"
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox5.Location = New System.Drawing.Point(8, 176)
        Me.CheckBox5.Size = New System.Drawing.Size(152, 16)
        Me.CheckBox5.Text = "Remove source files"
        Me.Button14.Location = New System.Drawing.Point(120, 104)
        Me.Button14.Size = New System.Drawing.Size(104, 24)
        Me.Button14.Text = "Clear"
        Me.Button13.Location = New System.Drawing.Point(8, 104)
        Me.Button13.Size = New System.Drawing.Size(104, 24)
        Me.Button13.Text = "Add files"
        Me.ListBox5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox5.Location = New System.Drawing.Point(8, 40)
        Me.ListBox5.Size = New System.Drawing.Size(216, 54)
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(8, 24)
        Me.Label16.Size = New System.Drawing.Size(160, 16)
        Me.Label16.Text = "GZip compress files."
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label17.Location = New System.Drawing.Point(112, 8)
        Me.Label17.Size = New System.Drawing.Size(112, 16)
        Me.Label17.Text = "www.archivetools.example"
        Me.Label18.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(8, 0)
        Me.Label18.Size = New System.Drawing.Size(104, 24)
        Me.Label18.Text = "zalterenZip"
        Me.TabPage10.Controls.Add(Me.ProgressBar6)
        Me.TabPage10.Controls.Add(Me.Button16)
        Me.TabPage10.Controls.Add(Me.CheckBox6)
        Me.TabPage10.Controls.Add(Me.Button17)
        Me.TabPage10.Controls.Add(Me.Button18)
        Me.TabPage10.Controls.Add(Me.ListBox6)
        Me.TabPage10.Controls.Add(Me.Label19)
        Me.TabPage10.Controls.Add(Me.Label20)
        Me.TabPage10.Controls.Add(Me.Label21)
        Me.TabPage10.Location = New System.Drawing.Point(4, 4)
        Me.TabPage10.Size = New System.Drawing.Size(322, 222)
        Me.TabPage10.Text = "Extract files"
        Me.ProgressBar6.Location = New System.Drawing.Point(8, 199)
        Me.ProgressBar6.Size = New System.Drawing.Size(216, 16)
        Me.Button16.Location = New System.Drawing.Point(120, 128)
        Me.Button16.Size = New System.Drawing.Size(104, 24)
        Me.Button16.Text = "Expand"
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox6.Location = New System.Drawing.Point(8, 168)
        Me.CheckBox6.Size = New System.Drawing.Size(160, 16)
        Me.CheckBox6.Text = "Remove gzip files?"
        Me.Button17.Location = New System.Drawing.Point(120, 96)
        Me.Button17.Size = New System.Drawing.Size(104, 24)
        Me.Button17.Text = "Clear"
        Me.Button18.Location = New System.Drawing.Point(8, 96)
        Me.Button18.Size = New System.Drawing.Size(104, 24)
        Me.Button18.Text = "Add files"
        Me.ListBox6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox6.Location = New System.Drawing.Point(8, 40)
        Me.ListBox6.Size = New System.Drawing.Size(216, 54)
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(8, 24)
        Me.Label19.Size = New System.Drawing.Size(160, 16)
        Me.Label19.Text = "GZip Expand files."
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label20.Location = New System.Drawing.Point(112, 8)
        Me.Label20.Size = New System.Drawing.Size(112, 16)
        Me.Label20.Text = "www.archivetools.example"
        Me.Label21.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(8, 0)
        Me.Label21.Size = New System.Drawing.Size(104, 24)
        Me.Label21.Text = "zalterenZip"
        Me.TabPage3.Controls.Add(Me.TabControl3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Size = New System.Drawing.Size(322, 246)
        Me.TabPage3.Text = "Tar"
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Controls.Add(Me.TabPage8)
        Me.TabControl3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(330, 248)
        Me.TabPage7.Controls.Add(Me.CheckBox4)
        Me.TabPage7.Controls.Add(Me.CheckBox3)
        Me.TabPage7.Controls.Add(Me.ProgressBar2)
        Me.TabPage7.Controls.Add(Me.Button9)
        Me.TabPage7.Controls.Add(Me.Button8)
        Me.TabPage7.Controls.Add(Me.Button7)
        Me.TabPage7.Controls.Add(Me.ListBox3)
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Location = New System.Drawing.Point(4, 4)
        Me.TabPage7.Size = New System.Drawing.Size(322, 222)
        Me.TabPage7.Text = "Compress files"
        Me.CheckBox4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox4.Location = New System.Drawing.Point(8, 160)
        Me.CheckBox4.Size = New System.Drawing.Size(216, 16)
        Me.CheckBox4.Text = "GZip compress (*.tar.gz)"
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox3.Location = New System.Drawing.Point(8, 176)
        Me.CheckBox3.Size = New System.Drawing.Size(152, 16)
        Me.CheckBox3.Text = "Remove source files"
        Me.ProgressBar2.Location = New System.Drawing.Point(8, 200)
        Me.ProgressBar2.Size = New System.Drawing.Size(216, 16)
        Me.Button9.Location = New System.Drawing.Point(120, 136)
        Me.Button9.Size = New System.Drawing.Size(104, 24)
        Me.Button9.Text = "Compress"
        Me.Button8.Location = New System.Drawing.Point(120, 104)
        Me.Button8.Size = New System.Drawing.Size(104, 24)
        Me.Button8.Text = "Clear"
        Me.Button7.Location = New System.Drawing.Point(8, 104)
        Me.Button7.Size = New System.Drawing.Size(104, 24)
        Me.Button7.Text = "Add files"
        Me.ListBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox3.Location = New System.Drawing.Point(8, 40)
        Me.ListBox3.Size = New System.Drawing.Size(216, 54)
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(8, 24)
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.Text = "Create TAR archive."
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label10.Location = New System.Drawing.Point(112, 8)
        Me.Label10.Size = New System.Drawing.Size(112, 16)
        Me.Label10.Text = "www.archivetools.example"
        Me.Label11.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(8, 0)
        Me.Label11.Size = New System.Drawing.Size(104, 24)
        Me.Label11.Text = "zalterenZip"
        Me.TabPage8.Controls.Add(Me.ProgressBar4)
        Me.TabPage8.Controls.Add(Me.Button12)
        Me.TabPage8.Controls.Add(Me.Button11)
        Me.TabPage8.Controls.Add(Me.ListBox4)
        Me.TabPage8.Controls.Add(Me.Button10)
        Me.TabPage8.Controls.Add(Me.TextBox4)
        Me.TabPage8.Controls.Add(Me.Label13)
        Me.TabPage8.Controls.Add(Me.Label14)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Location = New System.Drawing.Point(4, 4)
        Me.TabPage8.Size = New System.Drawing.Size(322, 222)
        Me.TabPage8.Text = "Extract files"
        Me.ProgressBar4.Location = New System.Drawing.Point(8, 200)
        Me.ProgressBar4.Size = New System.Drawing.Size(216, 16)
        Me.Button12.Location = New System.Drawing.Point(120, 160)
        Me.Button12.Size = New System.Drawing.Size(104, 24)
        Me.Button12.Text = "Clear"
        Me.Button11.Location = New System.Drawing.Point(8, 160)
        Me.Button11.Size = New System.Drawing.Size(104, 24)
        Me.Button11.Text = "Expand"
        Me.ListBox4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox4.Location = New System.Drawing.Point(8, 96)
        Me.ListBox4.Size = New System.Drawing.Size(216, 54)
        Me.Button10.Location = New System.Drawing.Point(120, 64)
        Me.Button10.Size = New System.Drawing.Size(104, 24)
        Me.Button10.Text = "Select file"
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox4.Location = New System.Drawing.Point(8, 40)
        Me.TextBox4.Size = New System.Drawing.Size(216, 21)
        Me.TextBox4.Text = ""
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(8, 24)
        Me.Label13.Size = New System.Drawing.Size(152, 16)
        Me.Label13.Text = "Expand TAR archive."
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label14.Location = New System.Drawing.Point(112, 8)
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.Text = "www.archivetools.example"
        Me.Label15.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(8, 0)
        Me.Label15.Size = New System.Drawing.Size(104, 24)
        Me.Label15.Text = "zalterenZip"
        Me.TabPage4.Controls.Add(Me.TabControl5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Size = New System.Drawing.Size(322, 246)
        Me.TabPage4.Text = "BZip2"
        Me.TabControl5.Controls.Add(Me.TabPage11)
        Me.TabControl5.Controls.Add(Me.TabPage12)
        Me.TabControl5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(330, 248)
        Me.TabPage11.Controls.Add(Me.ProgressBar7)
        Me.TabPage11.Controls.Add(Me.Button19)
        Me.TabPage11.Controls.Add(Me.CheckBox7)
        Me.TabPage11.Controls.Add(Me.Button20)
        Me.TabPage11.Controls.Add(Me.Button21)
        Me.TabPage11.Controls.Add(Me.ListBox7)
        Me.TabPage11.Controls.Add(Me.Label22)
        Me.TabPage11.Controls.Add(Me.Label23)
        Me.TabPage11.Controls.Add(Me.Label24)
        Me.TabPage11.Location = New System.Drawing.Point(4, 4)
        Me.TabPage11.Size = New System.Drawing.Size(322, 222)
        Me.TabPage11.Text = "Compress files"
        Me.ProgressBar7.Location = New System.Drawing.Point(8, 199)
        Me.ProgressBar7.Size = New System.Drawing.Size(216, 16)
        Me.Button19.Location = New System.Drawing.Point(120, 135)
        Me.Button19.Size = New System.Drawing.Size(104, 24)
        Me.Button19.Text = "Compress"
        Me.CheckBox7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox7.Location = New System.Drawing.Point(8, 175)
        Me.CheckBox7.Size = New System.Drawing.Size(160, 16)
        Me.CheckBox7.Text = "Remove source files"
        Me.Button20.Location = New System.Drawing.Point(120, 103)
        Me.Button20.Size = New System.Drawing.Size(104, 24)
        Me.Button20.Text = "Clear"
        Me.Button21.Location = New System.Drawing.Point(8, 103)
        Me.Button21.Size = New System.Drawing.Size(104, 24)
        Me.Button21.Text = "Add files"
        Me.ListBox7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox7.Location = New System.Drawing.Point(8, 40)
        Me.ListBox7.Size = New System.Drawing.Size(216, 54)
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Size = New System.Drawing.Size(160, 16)
        Me.Label22.Text = "BZip2 compress files.."
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label23.Location = New System.Drawing.Point(112, 8)
        Me.Label23.Size = New System.Drawing.Size(112, 16)
        Me.Label23.Text = "www.archivetools.example"
        Me.Label24.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(8, 0)
        Me.Label24.Size = New System.Drawing.Size(104, 24)
        Me.Label24.Text = "zalterenZip"
        Me.TabPage12.Controls.Add(Me.ProgressBar8)
        Me.TabPage12.Controls.Add(Me.Button22)
        Me.TabPage12.Controls.Add(Me.CheckBox8)
        Me.TabPage12.Controls.Add(Me.Button23)
        Me.TabPage12.Controls.Add(Me.Button24)
        Me.TabPage12.Controls.Add(Me.ListBox8)
        Me.TabPage12.Controls.Add(Me.Label25)
        Me.TabPage12.Controls.Add(Me.Label26)
        Me.TabPage12.Controls.Add(Me.Label27)
        Me.TabPage12.Location = New System.Drawing.Point(4, 4)
        Me.TabPage12.Size = New System.Drawing.Size(322, 222)
        Me.TabPage12.Text = "Extract files"
        Me.ProgressBar8.Location = New System.Drawing.Point(8, 199)
        Me.ProgressBar8.Size = New System.Drawing.Size(216, 16)
        Me.Button22.Location = New System.Drawing.Point(120, 135)
        Me.Button22.Size = New System.Drawing.Size(104, 24)
        Me.Button22.Text = "Expand"
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBox8.Location = New System.Drawing.Point(8, 175)
        Me.CheckBox8.Size = New System.Drawing.Size(160, 16)
        Me.CheckBox8.Text = "Remove BZip2 files?"
        Me.Button23.Location = New System.Drawing.Point(120, 103)
        Me.Button23.Size = New System.Drawing.Size(104, 24)
        Me.Button23.Text = "Clear"
        Me.Button24.Location = New System.Drawing.Point(8, 103)
        Me.Button24.Size = New System.Drawing.Size(104, 24)
        Me.Button24.Text = "Add files"
        Me.ListBox8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ListBox8.Location = New System.Drawing.Point(8, 40)
        Me.ListBox8.Size = New System.Drawing.Size(216, 54)
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(8, 24)
        Me.Label25.Size = New System.Drawing.Size(160, 16)
        Me.Label25.Text = "BZip2 expand files."
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline)
        Me.Label26.Location = New System.Drawing.Point(112, 8)
        Me.Label26.Size = New System.Drawing.Size(112, 16)
        Me.Label26.Text = "www.archivetools.example"
        Me.Label27.Font = New System.Drawing.Font("Verdana", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(8, 0)
        Me.Label27.Size = New System.Drawing.Size(104, 24)
        Me.Label27.Text = "zalterenZip"
        Me.TabPage14.Controls.Add(Me.TabControl6)
        Me.TabPage14.Location = New System.Drawing.Point(4, 4)
        Me.TabPage14.Size = New System.Drawing.Size(322, 246)
        Me.TabPage14.Text = "Crypto"
        Me.TabControl6.Controls.Add(Me.TabPage15)
        Me.TabControl6.Controls.Add(Me.TabPage16)
        Me.TabControl6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TabControl6.SelectedIndex = 0
        Me.TabControl6.Size = New System.Drawing.Size(330, 248)
        Me.TabPage15.Controls.Add(Me.ProgressBar9)
        Me.TabPage15.Controls.Add(Me.RadioButton2)
        Me.TabPage15.Controls.Add(Me.RadioButton1)
        Me.TabPage15.Controls.Add(Me.Label34)
        Me.TabPage15.Controls.Add(Me.Label33)
        Me.TabPage15.Controls.Add(Me.Label32)
        Me.TabPage15.Controls.Add(Me.Label31)
        Me.TabPage15.Controls.Add(Me.Label30)
        Me.TabPage15.Controls.Add(Me.Label29)
        Me.TabPage15.Controls.Add(Me.TextBox7)
        Me.TabPage15.Controls.Add(Me.Label28)
        Me.TabPage15.Controls.Add(Me.Button26)
        Me.TabPage15.Controls.Add(Me.Button25)
        Me.TabPage15.Controls.Add(Me.PictureBox1)
        Me.TabPage15.Controls.Add(Me.TextBox6)
        Me.TabPage15.Location = New System.Drawing.Point(4, 4)
        Me.TabPage15.Size = New System.Drawing.Size(322, 222)
        Me.TabPage15.Text = "Encrypt file"
        Me.ProgressBar9.Location = New System.Drawing.Point(8, 208)
        Me.ProgressBar9.Size = New System.Drawing.Size(216, 16)
        Me.RadioButton2.Location = New System.Drawing.Point(56, 136)
        Me.RadioButton2.Size = New System.Drawing.Size(56, 16)
        Me.RadioButton2.Text = "XTEA"
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(8, 136)
        Me.RadioButton1.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton1.Text = "TEA"
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label34.Location = New System.Drawing.Point(144, 80)
        Me.Label34.Size = New System.Drawing.Size(88, 16)
        Me.Label34.Text = "files!"
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label33.Location = New System.Drawing.Point(144, 64)
        Me.Label33.Size = New System.Drawing.Size(88, 16)
        Me.Label33.Text = "recreate the"
        Me.Label32.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label32.Location = New System.Drawing.Point(144, 48)
        Me.Label32.Size = New System.Drawing.Size(88, 16)
        Me.Label32.Text = "you cannot"
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(144, 32)
        Me.Label31.Size = New System.Drawing.Size(88, 16)
        Me.Label31.Text = "password"
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label30.Location = New System.Drawing.Point(144, 16)
        Me.Label30.Size = New System.Drawing.Size(80, 16)
        Me.Label30.Text = "Without the"
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(144, 0)
        Me.Label29.Size = New System.Drawing.Size(88, 16)
        Me.Label29.Text = "Warning!"
        Me.TextBox7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox7.Location = New System.Drawing.Point(8, 112)
        Me.TextBox7.Size = New System.Drawing.Size(216, 21)
        Me.TextBox7.Text = ""
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(8, 96)
        Me.Label28.Size = New System.Drawing.Size(208, 16)
        Me.Label28.Text = "Password /key (remember!):"
        Me.Button26.Location = New System.Drawing.Point(120, 176)
        Me.Button26.Size = New System.Drawing.Size(104, 24)
        Me.Button26.Text = "Encrypt"
        Me.Button25.Location = New System.Drawing.Point(8, 176)
        Me.Button25.Size = New System.Drawing.Size(104, 24)
        Me.Button25.Text = "Select file"
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Size = New System.Drawing.Size(112, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox6.Location = New System.Drawing.Point(8, 152)
        Me.TextBox6.Size = New System.Drawing.Size(216, 21)
        Me.TextBox6.Text = ""
        Me.TabPage16.Controls.Add(Me.RadioButton3)
        Me.TabPage16.Controls.Add(Me.RadioButton4)
        Me.TabPage16.Controls.Add(Me.TextBox8)
        Me.TabPage16.Controls.Add(Me.Label41)
        Me.TabPage16.Controls.Add(Me.Button27)
        Me.TabPage16.Controls.Add(Me.Button28)
        Me.TabPage16.Controls.Add(Me.PictureBox2)
        Me.TabPage16.Controls.Add(Me.TextBox9)
        Me.TabPage16.Location = New System.Drawing.Point(4, 4)
        Me.TabPage16.Size = New System.Drawing.Size(322, 222)
        Me.TabPage16.Text = "Decrypt file"
        Me.RadioButton3.Location = New System.Drawing.Point(56, 155)
        Me.RadioButton3.Size = New System.Drawing.Size(56, 16)
        Me.RadioButton3.Text = "XTEA"
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(8, 155)
        Me.RadioButton4.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton4.Text = "TEA"
        Me.TextBox8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox8.Location = New System.Drawing.Point(8, 131)
        Me.TextBox8.Size = New System.Drawing.Size(216, 21)
        Me.TextBox8.Text = ""
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label41.Location = New System.Drawing.Point(8, 115)
        Me.Label41.Size = New System.Drawing.Size(208, 16)
        Me.Label41.Text = "Enter password /key:"
        Me.Button27.Location = New System.Drawing.Point(120, 195)
        Me.Button27.Size = New System.Drawing.Size(104, 24)
        Me.Button27.Text = "Decrypt"
        Me.Button28.Location = New System.Drawing.Point(8, 195)
        Me.Button28.Size = New System.Drawing.Size(104, 24)
        Me.Button28.Text = "Select file"
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox2.Size = New System.Drawing.Size(112, 112)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.TextBox9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox9.Location = New System.Drawing.Point(8, 171)
        Me.TextBox9.Size = New System.Drawing.Size(216, 21)
        Me.TextBox9.Text = ""
        Me.TabPage13.Controls.Add(Me.TextBox5)
        Me.TabPage13.Location = New System.Drawing.Point(4, 4)
        Me.TabPage13.Size = New System.Drawing.Size(322, 246)
        Me.TabPage13.Text = "Log"
        Me.TextBox5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TextBox5.Multiline = True
        Me.TextBox5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox5.Size = New System.Drawing.Size(232, 248)
        Me.TextBox5.Text = "TextBox5"
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn1)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn2)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn3)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn4)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn5)
        Me.DataGridTextBoxColumn1.HeaderText = "Datum"
        Me.DataGridTextBoxColumn1.NullText = "(null)"
        Me.DataGridTextBoxColumn1.Width = 0
        Me.DataGridTextBoxColumn2.HeaderText = "Källfil"
        Me.DataGridTextBoxColumn2.NullText = "(null)"
        Me.DataGridTextBoxColumn3.HeaderText = "Raderad"
        Me.DataGridTextBoxColumn3.NullText = "(null)"
        Me.DataGridTextBoxColumn4.HeaderText = "Aktion"
        Me.DataGridTextBoxColumn4.NullText = "(null)"
        Me.DataGridTextBoxColumn5.HeaderText = "Målfil"
        Me.DataGridTextBoxColumn5.NullText = "(null)"
        Me.SaveFileDialog1.FileName = "doc1"
        Me.ContextMenu3.MenuItems.Add(Me.MenuItem8)
        Me.ContextMenu3.MenuItems.Add(Me.MenuItem9)
        Me.MenuItem8.Text = "Open Directory"
        Me.MenuItem9.Text = "Select Directory"
        Me.ClientSize = New System.Drawing.Size(330, 296)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Text = "zalterenZip console"

    End Sub

End Class
