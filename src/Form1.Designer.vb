<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnAboAdd = New System.Windows.Forms.Button()
        Me.txtVoornaam1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpNewAbo = New System.Windows.Forms.GroupBox()
        Me.btnPrint7 = New System.Windows.Forms.Button()
        Me.btnAdd6 = New System.Windows.Forms.Button()
        Me.txtNaam7 = New System.Windows.Forms.TextBox()
        Me.txtVoornaam7 = New System.Windows.Forms.TextBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.txtFamily = New System.Windows.Forms.TextBox()
        Me.btnPrintALL = New System.Windows.Forms.Button()
        Me.btnPrint6 = New System.Windows.Forms.Button()
        Me.btnPrint5 = New System.Windows.Forms.Button()
        Me.btnPrint4 = New System.Windows.Forms.Button()
        Me.btnPrint3 = New System.Windows.Forms.Button()
        Me.btnPrint2 = New System.Windows.Forms.Button()
        Me.btnPrint1 = New System.Windows.Forms.Button()
        Me.btnAdd5 = New System.Windows.Forms.Button()
        Me.btnAdd4 = New System.Windows.Forms.Button()
        Me.btnAdd3 = New System.Windows.Forms.Button()
        Me.btnAdd2 = New System.Windows.Forms.Button()
        Me.btnAdd1 = New System.Windows.Forms.Button()
        Me.lblNaam = New System.Windows.Forms.Label()
        Me.lblVoornaam = New System.Windows.Forms.Label()
        Me.txtNaam6 = New System.Windows.Forms.TextBox()
        Me.txtNaam5 = New System.Windows.Forms.TextBox()
        Me.txtNaam4 = New System.Windows.Forms.TextBox()
        Me.txtNaam3 = New System.Windows.Forms.TextBox()
        Me.txtNaam2 = New System.Windows.Forms.TextBox()
        Me.txtNaam1 = New System.Windows.Forms.TextBox()
        Me.txtVoornaam6 = New System.Windows.Forms.TextBox()
        Me.txtVoornaam5 = New System.Windows.Forms.TextBox()
        Me.txtVoornaam4 = New System.Windows.Forms.TextBox()
        Me.txtVoornaam3 = New System.Windows.Forms.TextBox()
        Me.txtVoornaam2 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AbonnementenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NieuwABOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintABOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToegangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NieuwToegangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintFamilieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXITToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.SearchABOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchAboToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNewAbo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAboAdd
        '
        Me.btnAboAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAboAdd.Location = New System.Drawing.Point(704, 312)
        Me.btnAboAdd.Name = "btnAboAdd"
        Me.btnAboAdd.Size = New System.Drawing.Size(101, 47)
        Me.btnAboAdd.TabIndex = 0
        Me.btnAboAdd.Text = "VOEG TOE"
        Me.btnAboAdd.UseVisualStyleBackColor = True
        '
        'txtVoornaam1
        '
        Me.txtVoornaam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam1.Location = New System.Drawing.Point(219, 93)
        Me.txtVoornaam1.Name = "txtVoornaam1"
        Me.txtVoornaam1.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam1.TabIndex = 1
        Me.txtVoornaam1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(378, 135)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'grpNewAbo
        '
        Me.grpNewAbo.Controls.Add(Me.btnPrint7)
        Me.grpNewAbo.Controls.Add(Me.btnAdd6)
        Me.grpNewAbo.Controls.Add(Me.txtNaam7)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam7)
        Me.grpNewAbo.Controls.Add(Me.btnClear)
        Me.grpNewAbo.Controls.Add(Me.txtFamily)
        Me.grpNewAbo.Controls.Add(Me.btnPrintALL)
        Me.grpNewAbo.Controls.Add(Me.btnPrint6)
        Me.grpNewAbo.Controls.Add(Me.btnPrint5)
        Me.grpNewAbo.Controls.Add(Me.btnPrint4)
        Me.grpNewAbo.Controls.Add(Me.btnPrint3)
        Me.grpNewAbo.Controls.Add(Me.btnPrint2)
        Me.grpNewAbo.Controls.Add(Me.btnPrint1)
        Me.grpNewAbo.Controls.Add(Me.btnAdd5)
        Me.grpNewAbo.Controls.Add(Me.btnAdd4)
        Me.grpNewAbo.Controls.Add(Me.btnAdd3)
        Me.grpNewAbo.Controls.Add(Me.btnAdd2)
        Me.grpNewAbo.Controls.Add(Me.btnAdd1)
        Me.grpNewAbo.Controls.Add(Me.lblNaam)
        Me.grpNewAbo.Controls.Add(Me.lblVoornaam)
        Me.grpNewAbo.Controls.Add(Me.txtNaam6)
        Me.grpNewAbo.Controls.Add(Me.txtNaam5)
        Me.grpNewAbo.Controls.Add(Me.txtNaam4)
        Me.grpNewAbo.Controls.Add(Me.txtNaam3)
        Me.grpNewAbo.Controls.Add(Me.txtNaam2)
        Me.grpNewAbo.Controls.Add(Me.txtNaam1)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam6)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam5)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam4)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam3)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam2)
        Me.grpNewAbo.Controls.Add(Me.txtVoornaam1)
        Me.grpNewAbo.Controls.Add(Me.btnAboAdd)
        Me.grpNewAbo.Location = New System.Drawing.Point(12, 205)
        Me.grpNewAbo.Name = "grpNewAbo"
        Me.grpNewAbo.Size = New System.Drawing.Size(811, 365)
        Me.grpNewAbo.TabIndex = 3
        Me.grpNewAbo.TabStop = False
        Me.grpNewAbo.Text = "BelveVan"
        '
        'btnPrint7
        '
        Me.btnPrint7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint7.Location = New System.Drawing.Point(611, 287)
        Me.btnPrint7.Name = "btnPrint7"
        Me.btnPrint7.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint7.TabIndex = 39
        Me.btnPrint7.Text = "PRINT"
        Me.btnPrint7.UseVisualStyleBackColor = True
        '
        'btnAdd6
        '
        Me.btnAdd6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd6.Location = New System.Drawing.Point(184, 286)
        Me.btnAdd6.Name = "btnAdd6"
        Me.btnAdd6.Size = New System.Drawing.Size(29, 26)
        Me.btnAdd6.TabIndex = 38
        Me.btnAdd6.Text = "+"
        Me.btnAdd6.UseVisualStyleBackColor = True
        '
        'txtNaam7
        '
        Me.txtNaam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam7.Location = New System.Drawing.Point(409, 285)
        Me.txtNaam7.Name = "txtNaam7"
        Me.txtNaam7.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam7.TabIndex = 37
        Me.txtNaam7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoornaam7
        '
        Me.txtVoornaam7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam7.Location = New System.Drawing.Point(219, 285)
        Me.txtVoornaam7.Name = "txtVoornaam7"
        Me.txtVoornaam7.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam7.TabIndex = 36
        Me.txtVoornaam7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(193, 19)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 47)
        Me.btnClear.TabIndex = 35
        Me.btnClear.Text = "CLEAR"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'txtFamily
        '
        Me.txtFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFamily.Location = New System.Drawing.Point(312, 19)
        Me.txtFamily.Name = "txtFamily"
        Me.txtFamily.Size = New System.Drawing.Size(184, 31)
        Me.txtFamily.TabIndex = 34
        Me.txtFamily.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnPrintALL
        '
        Me.btnPrintALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintALL.Location = New System.Drawing.Point(589, 19)
        Me.btnPrintALL.Name = "btnPrintALL"
        Me.btnPrintALL.Size = New System.Drawing.Size(97, 47)
        Me.btnPrintALL.TabIndex = 33
        Me.btnPrintALL.Text = "PRINT ALL"
        Me.btnPrintALL.UseVisualStyleBackColor = True
        '
        'btnPrint6
        '
        Me.btnPrint6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint6.Location = New System.Drawing.Point(611, 255)
        Me.btnPrint6.Name = "btnPrint6"
        Me.btnPrint6.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint6.TabIndex = 32
        Me.btnPrint6.Text = "PRINT"
        Me.btnPrint6.UseVisualStyleBackColor = True
        '
        'btnPrint5
        '
        Me.btnPrint5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint5.Location = New System.Drawing.Point(611, 222)
        Me.btnPrint5.Name = "btnPrint5"
        Me.btnPrint5.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint5.TabIndex = 31
        Me.btnPrint5.Text = "PRINT"
        Me.btnPrint5.UseVisualStyleBackColor = True
        '
        'btnPrint4
        '
        Me.btnPrint4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint4.Location = New System.Drawing.Point(611, 190)
        Me.btnPrint4.Name = "btnPrint4"
        Me.btnPrint4.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint4.TabIndex = 30
        Me.btnPrint4.Text = "PRINT"
        Me.btnPrint4.UseVisualStyleBackColor = True
        '
        'btnPrint3
        '
        Me.btnPrint3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint3.Location = New System.Drawing.Point(611, 159)
        Me.btnPrint3.Name = "btnPrint3"
        Me.btnPrint3.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint3.TabIndex = 29
        Me.btnPrint3.Text = "PRINT"
        Me.btnPrint3.UseVisualStyleBackColor = True
        '
        'btnPrint2
        '
        Me.btnPrint2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint2.Location = New System.Drawing.Point(611, 126)
        Me.btnPrint2.Name = "btnPrint2"
        Me.btnPrint2.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint2.TabIndex = 28
        Me.btnPrint2.Text = "PRINT"
        Me.btnPrint2.UseVisualStyleBackColor = True
        '
        'btnPrint1
        '
        Me.btnPrint1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint1.Location = New System.Drawing.Point(611, 94)
        Me.btnPrint1.Name = "btnPrint1"
        Me.btnPrint1.Size = New System.Drawing.Size(75, 26)
        Me.btnPrint1.TabIndex = 27
        Me.btnPrint1.Text = "PRINT"
        Me.btnPrint1.UseVisualStyleBackColor = True
        '
        'btnAdd5
        '
        Me.btnAdd5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd5.Location = New System.Drawing.Point(184, 254)
        Me.btnAdd5.Name = "btnAdd5"
        Me.btnAdd5.Size = New System.Drawing.Size(29, 26)
        Me.btnAdd5.TabIndex = 26
        Me.btnAdd5.Text = "+"
        Me.btnAdd5.UseVisualStyleBackColor = True
        '
        'btnAdd4
        '
        Me.btnAdd4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd4.Location = New System.Drawing.Point(184, 222)
        Me.btnAdd4.Name = "btnAdd4"
        Me.btnAdd4.Size = New System.Drawing.Size(29, 26)
        Me.btnAdd4.TabIndex = 25
        Me.btnAdd4.Text = "+"
        Me.btnAdd4.UseVisualStyleBackColor = True
        '
        'btnAdd3
        '
        Me.btnAdd3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd3.Location = New System.Drawing.Point(184, 190)
        Me.btnAdd3.Name = "btnAdd3"
        Me.btnAdd3.Size = New System.Drawing.Size(29, 26)
        Me.btnAdd3.TabIndex = 24
        Me.btnAdd3.Text = "+"
        Me.btnAdd3.UseVisualStyleBackColor = True
        '
        'btnAdd2
        '
        Me.btnAdd2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd2.Location = New System.Drawing.Point(184, 158)
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.Size = New System.Drawing.Size(29, 26)
        Me.btnAdd2.TabIndex = 23
        Me.btnAdd2.Text = "+"
        Me.btnAdd2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd2.UseVisualStyleBackColor = True
        '
        'btnAdd1
        '
        Me.btnAdd1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd1.ForeColor = System.Drawing.Color.Black
        Me.btnAdd1.Location = New System.Drawing.Point(184, 125)
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Size = New System.Drawing.Size(29, 26)
        Me.btnAdd1.TabIndex = 22
        Me.btnAdd1.Text = "+"
        Me.btnAdd1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd1.UseVisualStyleBackColor = True
        '
        'lblNaam
        '
        Me.lblNaam.AutoSize = True
        Me.lblNaam.Location = New System.Drawing.Point(479, 66)
        Me.lblNaam.Name = "lblNaam"
        Me.lblNaam.Size = New System.Drawing.Size(35, 13)
        Me.lblNaam.TabIndex = 20
        Me.lblNaam.Text = "Naam"
        '
        'lblVoornaam
        '
        Me.lblVoornaam.AutoSize = True
        Me.lblVoornaam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblVoornaam.Location = New System.Drawing.Point(289, 66)
        Me.lblVoornaam.Name = "lblVoornaam"
        Me.lblVoornaam.Size = New System.Drawing.Size(55, 13)
        Me.lblVoornaam.TabIndex = 19
        Me.lblVoornaam.Text = "Voornaam"
        '
        'txtNaam6
        '
        Me.txtNaam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam6.Location = New System.Drawing.Point(409, 253)
        Me.txtNaam6.Name = "txtNaam6"
        Me.txtNaam6.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam6.TabIndex = 12
        Me.txtNaam6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNaam5
        '
        Me.txtNaam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam5.Location = New System.Drawing.Point(409, 221)
        Me.txtNaam5.Name = "txtNaam5"
        Me.txtNaam5.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam5.TabIndex = 11
        Me.txtNaam5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNaam4
        '
        Me.txtNaam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam4.Location = New System.Drawing.Point(409, 189)
        Me.txtNaam4.Name = "txtNaam4"
        Me.txtNaam4.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam4.TabIndex = 10
        Me.txtNaam4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNaam3
        '
        Me.txtNaam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam3.Location = New System.Drawing.Point(409, 157)
        Me.txtNaam3.Name = "txtNaam3"
        Me.txtNaam3.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam3.TabIndex = 9
        Me.txtNaam3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNaam2
        '
        Me.txtNaam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam2.Location = New System.Drawing.Point(409, 125)
        Me.txtNaam2.Name = "txtNaam2"
        Me.txtNaam2.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam2.TabIndex = 8
        Me.txtNaam2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNaam1
        '
        Me.txtNaam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNaam1.Location = New System.Drawing.Point(409, 93)
        Me.txtNaam1.Name = "txtNaam1"
        Me.txtNaam1.Size = New System.Drawing.Size(184, 26)
        Me.txtNaam1.TabIndex = 7
        Me.txtNaam1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoornaam6
        '
        Me.txtVoornaam6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam6.Location = New System.Drawing.Point(219, 253)
        Me.txtVoornaam6.Name = "txtVoornaam6"
        Me.txtVoornaam6.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam6.TabIndex = 6
        Me.txtVoornaam6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoornaam5
        '
        Me.txtVoornaam5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam5.Location = New System.Drawing.Point(219, 221)
        Me.txtVoornaam5.Name = "txtVoornaam5"
        Me.txtVoornaam5.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam5.TabIndex = 5
        Me.txtVoornaam5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoornaam4
        '
        Me.txtVoornaam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam4.Location = New System.Drawing.Point(219, 189)
        Me.txtVoornaam4.Name = "txtVoornaam4"
        Me.txtVoornaam4.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam4.TabIndex = 4
        Me.txtVoornaam4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoornaam3
        '
        Me.txtVoornaam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam3.Location = New System.Drawing.Point(219, 157)
        Me.txtVoornaam3.Name = "txtVoornaam3"
        Me.txtVoornaam3.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam3.TabIndex = 3
        Me.txtVoornaam3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoornaam2
        '
        Me.txtVoornaam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoornaam2.Location = New System.Drawing.Point(219, 125)
        Me.txtVoornaam2.Name = "txtVoornaam2"
        Me.txtVoornaam2.Size = New System.Drawing.Size(184, 26)
        Me.txtVoornaam2.TabIndex = 2
        Me.txtVoornaam2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbonnementenToolStripMenuItem, Me.ToegangToolStripMenuItem, Me.StatsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(836, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AbonnementenToolStripMenuItem
        '
        Me.AbonnementenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NieuwABOToolStripMenuItem, Me.PrintABOToolStripMenuItem, Me.SearchABOToolStripMenuItem, Me.EXITToolStripMenuItem})
        Me.AbonnementenToolStripMenuItem.Name = "AbonnementenToolStripMenuItem"
        Me.AbonnementenToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.AbonnementenToolStripMenuItem.Text = "Abonnementen"
        '
        'NieuwABOToolStripMenuItem
        '
        Me.NieuwABOToolStripMenuItem.Name = "NieuwABOToolStripMenuItem"
        Me.NieuwABOToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NieuwABOToolStripMenuItem.Text = "Nieuw ABO"
        '
        'PrintABOToolStripMenuItem
        '
        Me.PrintABOToolStripMenuItem.Name = "PrintABOToolStripMenuItem"
        Me.PrintABOToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintABOToolStripMenuItem.Text = "Print ABO"
        '
        'EXITToolStripMenuItem
        '
        Me.EXITToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.EXITToolStripMenuItem.Name = "EXITToolStripMenuItem"
        Me.EXITToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EXITToolStripMenuItem.Text = "EXIT"
        '
        'ToegangToolStripMenuItem
        '
        Me.ToegangToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NieuwToegangToolStripMenuItem, Me.PrintFamilieToolStripMenuItem, Me.SearchAboToolStripMenuItem1, Me.EXITToolStripMenuItem1})
        Me.ToegangToolStripMenuItem.Name = "ToegangToolStripMenuItem"
        Me.ToegangToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ToegangToolStripMenuItem.Text = "Toegang"
        '
        'NieuwToegangToolStripMenuItem
        '
        Me.NieuwToegangToolStripMenuItem.Name = "NieuwToegangToolStripMenuItem"
        Me.NieuwToegangToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.NieuwToegangToolStripMenuItem.Text = "Nieuw toegang"
        '
        'PrintFamilieToolStripMenuItem
        '
        Me.PrintFamilieToolStripMenuItem.Name = "PrintFamilieToolStripMenuItem"
        Me.PrintFamilieToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PrintFamilieToolStripMenuItem.Text = "Print Familie"
        '
        'EXITToolStripMenuItem1
        '
        Me.EXITToolStripMenuItem1.Name = "EXITToolStripMenuItem1"
        Me.EXITToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.EXITToolStripMenuItem1.Text = "EXIT"
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(12, 169)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(811, 33)
        Me.lblInfo.TabIndex = 35
        Me.lblInfo.Text = "test"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(408, 31)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.Size = New System.Drawing.Size(416, 135)
        Me.txtLog.TabIndex = 36
        '
        'SearchABOToolStripMenuItem
        '
        Me.SearchABOToolStripMenuItem.Name = "SearchABOToolStripMenuItem"
        Me.SearchABOToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SearchABOToolStripMenuItem.Text = "Search ABO"
        '
        'StatsToolStripMenuItem
        '
        Me.StatsToolStripMenuItem.Name = "StatsToolStripMenuItem"
        Me.StatsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.StatsToolStripMenuItem.Text = "Stats"
        '
        'SearchAboToolStripMenuItem1
        '
        Me.SearchAboToolStripMenuItem1.Name = "SearchAboToolStripMenuItem1"
        Me.SearchAboToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.SearchAboToolStripMenuItem1.Text = "Search Abo"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 582)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpNewAbo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "BelveVan"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNewAbo.ResumeLayout(False)
        Me.grpNewAbo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAboAdd As System.Windows.Forms.Button
    Friend WithEvents txtVoornaam1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpNewAbo As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AbonnementenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NieuwABOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintABOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EXITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToegangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NieuwToegangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintFamilieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAdd5 As System.Windows.Forms.Button
    Friend WithEvents btnAdd4 As System.Windows.Forms.Button
    Friend WithEvents btnAdd3 As System.Windows.Forms.Button
    Friend WithEvents btnAdd2 As System.Windows.Forms.Button
    Friend WithEvents btnAdd1 As System.Windows.Forms.Button
    Friend WithEvents lblNaam As System.Windows.Forms.Label
    Friend WithEvents lblVoornaam As System.Windows.Forms.Label
    Friend WithEvents txtNaam6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNaam5 As System.Windows.Forms.TextBox
    Friend WithEvents txtNaam4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNaam3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNaam2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNaam1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVoornaam6 As System.Windows.Forms.TextBox
    Friend WithEvents txtVoornaam5 As System.Windows.Forms.TextBox
    Friend WithEvents txtVoornaam4 As System.Windows.Forms.TextBox
    Friend WithEvents txtVoornaam3 As System.Windows.Forms.TextBox
    Friend WithEvents txtVoornaam2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFamily As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintALL As System.Windows.Forms.Button
    Friend WithEvents btnPrint6 As System.Windows.Forms.Button
    Friend WithEvents btnPrint5 As System.Windows.Forms.Button
    Friend WithEvents btnPrint4 As System.Windows.Forms.Button
    Friend WithEvents btnPrint3 As System.Windows.Forms.Button
    Friend WithEvents btnPrint2 As System.Windows.Forms.Button
    Friend WithEvents btnPrint1 As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents EXITToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnPrint7 As System.Windows.Forms.Button
    Friend WithEvents btnAdd6 As System.Windows.Forms.Button
    Friend WithEvents txtNaam7 As System.Windows.Forms.TextBox
    Friend WithEvents txtVoornaam7 As System.Windows.Forms.TextBox
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents SearchABOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchAboToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
