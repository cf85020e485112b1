Partial Public Class dialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbExp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtTotleName As System.Windows.Forms.TextBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnConfirm As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtShowName As System.Windows.Forms.TextBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents TxtColName As System.Windows.Forms.TextBox
    Friend WithEvents LblPrompt As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(dialog))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtColName = New System.Windows.Forms.TextBox
        Me.LblPrompt = New System.Windows.Forms.Label
        Me.TxtTotleName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbExp = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtShowName = New System.Windows.Forms.TextBox
        Me.BtnConfirm = New System.Windows.Forms.Button
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtColName)
        Me.GroupBox1.Controls.Add(Me.LblPrompt)
        Me.GroupBox1.Controls.Add(Me.TxtTotleName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbExp)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtShowName)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = resources.GetString("Label4.AccessibleDescription")
        Me.Label4.AccessibleName = resources.GetString("Label4.AccessibleName")
        Me.Label4.Anchor = CType(resources.GetObject("Label4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = CType(resources.GetObject("Label4.AutoSize"), Boolean)
        Me.Label4.Dock = CType(resources.GetObject("Label4.Dock"), System.Windows.Forms.DockStyle)
        Me.Label4.Enabled = CType(resources.GetObject("Label4.Enabled"), Boolean)
        Me.Label4.Font = CType(resources.GetObject("Label4.Font"), System.Drawing.Font)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = CType(resources.GetObject("Label4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label4.ImageIndex = CType(resources.GetObject("Label4.ImageIndex"), Integer)
        Me.Label4.ImeMode = CType(resources.GetObject("Label4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.Point)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = CType(resources.GetObject("Label4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label4.Size = CType(resources.GetObject("Label4.Size"), System.Drawing.Size)
        Me.Label4.TabIndex = CType(resources.GetObject("Label4.TabIndex"), Integer)
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = CType(resources.GetObject("Label4.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label4.Visible = CType(resources.GetObject("Label4.Visible"), Boolean)
        '
        'TxtColName
        '
        Me.TxtColName.AccessibleDescription = resources.GetString("TxtColName.AccessibleDescription")
        Me.TxtColName.AccessibleName = resources.GetString("TxtColName.AccessibleName")
        Me.TxtColName.Anchor = CType(resources.GetObject("TxtColName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TxtColName.AutoSize = CType(resources.GetObject("TxtColName.AutoSize"), Boolean)
        Me.TxtColName.BackgroundImage = CType(resources.GetObject("TxtColName.BackgroundImage"), System.Drawing.Image)
        Me.TxtColName.Dock = CType(resources.GetObject("TxtColName.Dock"), System.Windows.Forms.DockStyle)
        Me.TxtColName.Enabled = CType(resources.GetObject("TxtColName.Enabled"), Boolean)
        Me.TxtColName.Font = CType(resources.GetObject("TxtColName.Font"), System.Drawing.Font)
        Me.TxtColName.ImeMode = CType(resources.GetObject("TxtColName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TxtColName.Location = CType(resources.GetObject("TxtColName.Location"), System.Drawing.Point)
        Me.TxtColName.MaxLength = CType(resources.GetObject("TxtColName.MaxLength"), Integer)
        Me.TxtColName.Multiline = CType(resources.GetObject("TxtColName.Multiline"), Boolean)
        Me.TxtColName.Name = "TxtColName"
        Me.TxtColName.PasswordChar = CType(resources.GetObject("TxtColName.PasswordChar"), Char)
        Me.TxtColName.ReadOnly = True
        Me.TxtColName.RightToLeft = CType(resources.GetObject("TxtColName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TxtColName.ScrollBars = CType(resources.GetObject("TxtColName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TxtColName.Size = CType(resources.GetObject("TxtColName.Size"), System.Drawing.Size)
        Me.TxtColName.TabIndex = CType(resources.GetObject("TxtColName.TabIndex"), Integer)
        Me.TxtColName.Text = resources.GetString("TxtColName.Text")
        Me.TxtColName.TextAlign = CType(resources.GetObject("TxtColName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TxtColName.Visible = CType(resources.GetObject("TxtColName.Visible"), Boolean)
        Me.TxtColName.WordWrap = CType(resources.GetObject("TxtColName.WordWrap"), Boolean)
        '
        'LblPrompt
        '
        Me.LblPrompt.AccessibleDescription = resources.GetString("LblPrompt.AccessibleDescription")
        Me.LblPrompt.AccessibleName = resources.GetString("LblPrompt.AccessibleName")
        Me.LblPrompt.Anchor = CType(resources.GetObject("LblPrompt.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LblPrompt.AutoSize = CType(resources.GetObject("LblPrompt.AutoSize"), Boolean)
        Me.LblPrompt.Dock = CType(resources.GetObject("LblPrompt.Dock"), System.Windows.Forms.DockStyle)
        Me.LblPrompt.Enabled = CType(resources.GetObject("LblPrompt.Enabled"), Boolean)
        Me.LblPrompt.Font = CType(resources.GetObject("LblPrompt.Font"), System.Drawing.Font)
        Me.LblPrompt.Image = CType(resources.GetObject("LblPrompt.Image"), System.Drawing.Image)
        Me.LblPrompt.ImageAlign = CType(resources.GetObject("LblPrompt.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LblPrompt.ImageIndex = CType(resources.GetObject("LblPrompt.ImageIndex"), Integer)
        Me.LblPrompt.ImeMode = CType(resources.GetObject("LblPrompt.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LblPrompt.Location = CType(resources.GetObject("LblPrompt.Location"), System.Drawing.Point)
        Me.LblPrompt.Name = "LblPrompt"
        Me.LblPrompt.RightToLeft = CType(resources.GetObject("LblPrompt.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LblPrompt.Size = CType(resources.GetObject("LblPrompt.Size"), System.Drawing.Size)
        Me.LblPrompt.TabIndex = CType(resources.GetObject("LblPrompt.TabIndex"), Integer)
        Me.LblPrompt.Text = resources.GetString("LblPrompt.Text")
        Me.LblPrompt.TextAlign = CType(resources.GetObject("LblPrompt.TextAlign"), System.Drawing.ContentAlignment)
        Me.LblPrompt.Visible = CType(resources.GetObject("LblPrompt.Visible"), Boolean)
        '
        'TxtTotleName
        '
        Me.TxtTotleName.AccessibleDescription = resources.GetString("TxtTotleName.AccessibleDescription")
        Me.TxtTotleName.AccessibleName = resources.GetString("TxtTotleName.AccessibleName")
        Me.TxtTotleName.Anchor = CType(resources.GetObject("TxtTotleName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TxtTotleName.AutoSize = CType(resources.GetObject("TxtTotleName.AutoSize"), Boolean)
        Me.TxtTotleName.BackgroundImage = CType(resources.GetObject("TxtTotleName.BackgroundImage"), System.Drawing.Image)
        Me.TxtTotleName.Dock = CType(resources.GetObject("TxtTotleName.Dock"), System.Windows.Forms.DockStyle)
        Me.TxtTotleName.Enabled = CType(resources.GetObject("TxtTotleName.Enabled"), Boolean)
        Me.TxtTotleName.Font = CType(resources.GetObject("TxtTotleName.Font"), System.Drawing.Font)
        Me.TxtTotleName.ImeMode = CType(resources.GetObject("TxtTotleName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TxtTotleName.Location = CType(resources.GetObject("TxtTotleName.Location"), System.Drawing.Point)
        Me.TxtTotleName.MaxLength = CType(resources.GetObject("TxtTotleName.MaxLength"), Integer)
        Me.TxtTotleName.Multiline = CType(resources.GetObject("TxtTotleName.Multiline"), Boolean)
        Me.TxtTotleName.Name = "TxtTotleName"
        Me.TxtTotleName.PasswordChar = CType(resources.GetObject("TxtTotleName.PasswordChar"), Char)
        Me.TxtTotleName.RightToLeft = CType(resources.GetObject("TxtTotleName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TxtTotleName.ScrollBars = CType(resources.GetObject("TxtTotleName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TxtTotleName.Size = CType(resources.GetObject("TxtTotleName.Size"), System.Drawing.Size)
        Me.TxtTotleName.TabIndex = CType(resources.GetObject("TxtTotleName.TabIndex"), Integer)
        Me.TxtTotleName.Text = resources.GetString("TxtTotleName.Text")
        Me.TxtTotleName.TextAlign = CType(resources.GetObject("TxtTotleName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TxtTotleName.Visible = CType(resources.GetObject("TxtTotleName.Visible"), Boolean)
        Me.TxtTotleName.WordWrap = CType(resources.GetObject("TxtTotleName.WordWrap"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'CmbExp
        '
        Me.CmbExp.AccessibleDescription = resources.GetString("CmbExp.AccessibleDescription")
        Me.CmbExp.AccessibleName = resources.GetString("CmbExp.AccessibleName")
        Me.CmbExp.Anchor = CType(resources.GetObject("CmbExp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CmbExp.BackgroundImage = CType(resources.GetObject("CmbExp.BackgroundImage"), System.Drawing.Image)
        Me.CmbExp.Dock = CType(resources.GetObject("CmbExp.Dock"), System.Windows.Forms.DockStyle)
        Me.CmbExp.Enabled = CType(resources.GetObject("CmbExp.Enabled"), Boolean)
        Me.CmbExp.Font = CType(resources.GetObject("CmbExp.Font"), System.Drawing.Font)
        Me.CmbExp.ImeMode = CType(resources.GetObject("CmbExp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CmbExp.IntegralHeight = CType(resources.GetObject("CmbExp.IntegralHeight"), Boolean)
        Me.CmbExp.ItemHeight = CType(resources.GetObject("CmbExp.ItemHeight"), Integer)
        Me.CmbExp.Location = CType(resources.GetObject("CmbExp.Location"), System.Drawing.Point)
        Me.CmbExp.MaxDropDownItems = CType(resources.GetObject("CmbExp.MaxDropDownItems"), Integer)
        Me.CmbExp.MaxLength = CType(resources.GetObject("CmbExp.MaxLength"), Integer)
        Me.CmbExp.Name = "CmbExp"
        Me.CmbExp.RightToLeft = CType(resources.GetObject("CmbExp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CmbExp.Size = CType(resources.GetObject("CmbExp.Size"), System.Drawing.Size)
        Me.CmbExp.TabIndex = CType(resources.GetObject("CmbExp.TabIndex"), Integer)
        Me.CmbExp.Text = resources.GetString("CmbExp.Text")
        Me.CmbExp.Visible = CType(resources.GetObject("CmbExp.Visible"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'TxtShowName
        '
        Me.TxtShowName.AccessibleDescription = resources.GetString("TxtShowName.AccessibleDescription")
        Me.TxtShowName.AccessibleName = resources.GetString("TxtShowName.AccessibleName")
        Me.TxtShowName.Anchor = CType(resources.GetObject("TxtShowName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TxtShowName.AutoSize = CType(resources.GetObject("TxtShowName.AutoSize"), Boolean)
        Me.TxtShowName.BackgroundImage = CType(resources.GetObject("TxtShowName.BackgroundImage"), System.Drawing.Image)
        Me.TxtShowName.Dock = CType(resources.GetObject("TxtShowName.Dock"), System.Windows.Forms.DockStyle)
        Me.TxtShowName.Enabled = CType(resources.GetObject("TxtShowName.Enabled"), Boolean)
        Me.TxtShowName.Font = CType(resources.GetObject("TxtShowName.Font"), System.Drawing.Font)
        Me.TxtShowName.ImeMode = CType(resources.GetObject("TxtShowName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TxtShowName.Location = CType(resources.GetObject("TxtShowName.Location"), System.Drawing.Point)
        Me.TxtShowName.MaxLength = CType(resources.GetObject("TxtShowName.MaxLength"), Integer)
        Me.TxtShowName.Multiline = CType(resources.GetObject("TxtShowName.Multiline"), Boolean)
        Me.TxtShowName.Name = "TxtShowName"
        Me.TxtShowName.PasswordChar = CType(resources.GetObject("TxtShowName.PasswordChar"), Char)
        Me.TxtShowName.RightToLeft = CType(resources.GetObject("TxtShowName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TxtShowName.ScrollBars = CType(resources.GetObject("TxtShowName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TxtShowName.Size = CType(resources.GetObject("TxtShowName.Size"), System.Drawing.Size)
        Me.TxtShowName.TabIndex = CType(resources.GetObject("TxtShowName.TabIndex"), Integer)
        Me.TxtShowName.Text = resources.GetString("TxtShowName.Text")
        Me.TxtShowName.TextAlign = CType(resources.GetObject("TxtShowName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TxtShowName.Visible = CType(resources.GetObject("TxtShowName.Visible"), Boolean)
        Me.TxtShowName.WordWrap = CType(resources.GetObject("TxtShowName.WordWrap"), Boolean)
        '
        'BtnConfirm
        '
        Me.BtnConfirm.AccessibleDescription = resources.GetString("BtnConfirm.AccessibleDescription")
        Me.BtnConfirm.AccessibleName = resources.GetString("BtnConfirm.AccessibleName")
        Me.BtnConfirm.Anchor = CType(resources.GetObject("BtnConfirm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BtnConfirm.BackgroundImage = CType(resources.GetObject("BtnConfirm.BackgroundImage"), System.Drawing.Image)
        Me.BtnConfirm.Dock = CType(resources.GetObject("BtnConfirm.Dock"), System.Windows.Forms.DockStyle)
        Me.BtnConfirm.Enabled = CType(resources.GetObject("BtnConfirm.Enabled"), Boolean)
        Me.BtnConfirm.FlatStyle = CType(resources.GetObject("BtnConfirm.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.BtnConfirm.Font = CType(resources.GetObject("BtnConfirm.Font"), System.Drawing.Font)
        Me.BtnConfirm.Image = CType(resources.GetObject("BtnConfirm.Image"), System.Drawing.Image)
        Me.BtnConfirm.ImageAlign = CType(resources.GetObject("BtnConfirm.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BtnConfirm.ImageIndex = CType(resources.GetObject("BtnConfirm.ImageIndex"), Integer)
        Me.BtnConfirm.ImeMode = CType(resources.GetObject("BtnConfirm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BtnConfirm.Location = CType(resources.GetObject("BtnConfirm.Location"), System.Drawing.Point)
        Me.BtnConfirm.Name = "BtnConfirm"
        Me.BtnConfirm.RightToLeft = CType(resources.GetObject("BtnConfirm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BtnConfirm.Size = CType(resources.GetObject("BtnConfirm.Size"), System.Drawing.Size)
        Me.BtnConfirm.TabIndex = CType(resources.GetObject("BtnConfirm.TabIndex"), Integer)
        Me.BtnConfirm.Text = resources.GetString("BtnConfirm.Text")
        Me.BtnConfirm.TextAlign = CType(resources.GetObject("BtnConfirm.TextAlign"), System.Drawing.ContentAlignment)
        Me.BtnConfirm.Visible = CType(resources.GetObject("BtnConfirm.Visible"), Boolean)
        '
        'BtnCancel
        '
        Me.BtnCancel.AccessibleDescription = resources.GetString("BtnCancel.AccessibleDescription")
        Me.BtnCancel.AccessibleName = resources.GetString("BtnCancel.AccessibleName")
        Me.BtnCancel.Anchor = CType(resources.GetObject("BtnCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.BackgroundImage = CType(resources.GetObject("BtnCancel.BackgroundImage"), System.Drawing.Image)
        Me.BtnCancel.Dock = CType(resources.GetObject("BtnCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.BtnCancel.Enabled = CType(resources.GetObject("BtnCancel.Enabled"), Boolean)
        Me.BtnCancel.FlatStyle = CType(resources.GetObject("BtnCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.BtnCancel.Font = CType(resources.GetObject("BtnCancel.Font"), System.Drawing.Font)
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = CType(resources.GetObject("BtnCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BtnCancel.ImageIndex = CType(resources.GetObject("BtnCancel.ImageIndex"), Integer)
        Me.BtnCancel.ImeMode = CType(resources.GetObject("BtnCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BtnCancel.Location = CType(resources.GetObject("BtnCancel.Location"), System.Drawing.Point)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.RightToLeft = CType(resources.GetObject("BtnCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BtnCancel.Size = CType(resources.GetObject("BtnCancel.Size"), System.Drawing.Size)
        Me.BtnCancel.TabIndex = CType(resources.GetObject("BtnCancel.TabIndex"), Integer)
        Me.BtnCancel.Text = resources.GetString("BtnCancel.Text")
        Me.BtnCancel.TextAlign = CType(resources.GetObject("BtnCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.BtnCancel.Visible = CType(resources.GetObject("BtnCancel.Visible"), Boolean)
        '
        'BtnDel
        '
        Me.BtnDel.AccessibleDescription = resources.GetString("BtnDel.AccessibleDescription")
        Me.BtnDel.AccessibleName = resources.GetString("BtnDel.AccessibleName")
        Me.BtnDel.Anchor = CType(resources.GetObject("BtnDel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.BackgroundImage = CType(resources.GetObject("BtnDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnDel.Dock = CType(resources.GetObject("BtnDel.Dock"), System.Windows.Forms.DockStyle)
        Me.BtnDel.Enabled = CType(resources.GetObject("BtnDel.Enabled"), Boolean)
        Me.BtnDel.FlatStyle = CType(resources.GetObject("BtnDel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.BtnDel.Font = CType(resources.GetObject("BtnDel.Font"), System.Drawing.Font)
        Me.BtnDel.Image = CType(resources.GetObject("BtnDel.Image"), System.Drawing.Image)
        Me.BtnDel.ImageAlign = CType(resources.GetObject("BtnDel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BtnDel.ImageIndex = CType(resources.GetObject("BtnDel.ImageIndex"), Integer)
        Me.BtnDel.ImeMode = CType(resources.GetObject("BtnDel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BtnDel.Location = CType(resources.GetObject("BtnDel.Location"), System.Drawing.Point)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.RightToLeft = CType(resources.GetObject("BtnDel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BtnDel.Size = CType(resources.GetObject("BtnDel.Size"), System.Drawing.Size)
        Me.BtnDel.TabIndex = CType(resources.GetObject("BtnDel.TabIndex"), Integer)
        Me.BtnDel.Text = resources.GetString("BtnDel.Text")
        Me.BtnDel.TextAlign = CType(resources.GetObject("BtnDel.TextAlign"), System.Drawing.ContentAlignment)
        Me.BtnDel.Visible = CType(resources.GetObject("BtnDel.Visible"), Boolean)
        '
        'dialog
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnConfirm)
        Me.Controls.Add(Me.GroupBox1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "dialog"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
