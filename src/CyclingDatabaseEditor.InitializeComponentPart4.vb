Partial Public Class CyclingDatabaseEditor
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CyclingDatabaseEditor))
        '
        'NumericSprint
        '
        Me.NumericSprint.Dock = CType(resources.GetObject("NumericSprint.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericSprint.Enabled = CType(resources.GetObject("NumericSprint.Enabled"), Boolean)
        Me.NumericSprint.Font = CType(resources.GetObject("NumericSprint.Font"), System.Drawing.Font)
        Me.NumericSprint.ImeMode = CType(resources.GetObject("NumericSprint.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericSprint.Location = CType(resources.GetObject("NumericSprint.Location"), System.Drawing.Point)
        Me.NumericSprint.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericSprint.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericSprint.Name = "NumericSprint"
        Me.NumericSprint.RightToLeft = CType(resources.GetObject("NumericSprint.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericSprint.Size = CType(resources.GetObject("NumericSprint.Size"), System.Drawing.Size)
        Me.NumericSprint.TabIndex = CType(resources.GetObject("NumericSprint.TabIndex"), Integer)
        Me.NumericSprint.TextAlign = CType(resources.GetObject("NumericSprint.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericSprint.ThousandsSeparator = CType(resources.GetObject("NumericSprint.ThousandsSeparator"), Boolean)
        Me.NumericSprint.UpDownAlign = CType(resources.GetObject("NumericSprint.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericSprint.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericSprint.Visible = CType(resources.GetObject("NumericSprint.Visible"), Boolean)
        '
        'NumericCLM
        '
        Me.NumericCLM.AccessibleDescription = resources.GetString("NumericCLM.AccessibleDescription")
        Me.NumericCLM.AccessibleName = resources.GetString("NumericCLM.AccessibleName")
        Me.NumericCLM.Anchor = CType(resources.GetObject("NumericCLM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericCLM.Dock = CType(resources.GetObject("NumericCLM.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericCLM.Enabled = CType(resources.GetObject("NumericCLM.Enabled"), Boolean)
        Me.NumericCLM.Font = CType(resources.GetObject("NumericCLM.Font"), System.Drawing.Font)
        Me.NumericCLM.ImeMode = CType(resources.GetObject("NumericCLM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericCLM.Location = CType(resources.GetObject("NumericCLM.Location"), System.Drawing.Point)
        Me.NumericCLM.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericCLM.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericCLM.Name = "NumericCLM"
        Me.NumericCLM.RightToLeft = CType(resources.GetObject("NumericCLM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericCLM.Size = CType(resources.GetObject("NumericCLM.Size"), System.Drawing.Size)
        Me.NumericCLM.TabIndex = CType(resources.GetObject("NumericCLM.TabIndex"), Integer)
        Me.NumericCLM.TextAlign = CType(resources.GetObject("NumericCLM.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericCLM.ThousandsSeparator = CType(resources.GetObject("NumericCLM.ThousandsSeparator"), Boolean)
        Me.NumericCLM.UpDownAlign = CType(resources.GetObject("NumericCLM.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericCLM.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericCLM.Visible = CType(resources.GetObject("NumericCLM.Visible"), Boolean)
        '
        'NumericMontagne
        '
        Me.NumericMontagne.AccessibleDescription = resources.GetString("NumericMontagne.AccessibleDescription")
        Me.NumericMontagne.AccessibleName = resources.GetString("NumericMontagne.AccessibleName")
        Me.NumericMontagne.Anchor = CType(resources.GetObject("NumericMontagne.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericMontagne.Dock = CType(resources.GetObject("NumericMontagne.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericMontagne.Enabled = CType(resources.GetObject("NumericMontagne.Enabled"), Boolean)
        Me.NumericMontagne.Font = CType(resources.GetObject("NumericMontagne.Font"), System.Drawing.Font)
        Me.NumericMontagne.ImeMode = CType(resources.GetObject("NumericMontagne.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericMontagne.Location = CType(resources.GetObject("NumericMontagne.Location"), System.Drawing.Point)
        Me.NumericMontagne.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericMontagne.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericMontagne.Name = "NumericMontagne"
        Me.NumericMontagne.RightToLeft = CType(resources.GetObject("NumericMontagne.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericMontagne.Size = CType(resources.GetObject("NumericMontagne.Size"), System.Drawing.Size)
        Me.NumericMontagne.TabIndex = CType(resources.GetObject("NumericMontagne.TabIndex"), Integer)
        Me.NumericMontagne.TextAlign = CType(resources.GetObject("NumericMontagne.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericMontagne.ThousandsSeparator = CType(resources.GetObject("NumericMontagne.ThousandsSeparator"), Boolean)
        Me.NumericMontagne.UpDownAlign = CType(resources.GetObject("NumericMontagne.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericMontagne.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericMontagne.Visible = CType(resources.GetObject("NumericMontagne.Visible"), Boolean)
        '
        'NumericPlaine
        '
        Me.NumericPlaine.AccessibleDescription = resources.GetString("NumericPlaine.AccessibleDescription")
        Me.NumericPlaine.AccessibleName = resources.GetString("NumericPlaine.AccessibleName")
        Me.NumericPlaine.Anchor = CType(resources.GetObject("NumericPlaine.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericPlaine.Dock = CType(resources.GetObject("NumericPlaine.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericPlaine.Enabled = CType(resources.GetObject("NumericPlaine.Enabled"), Boolean)
        Me.NumericPlaine.Font = CType(resources.GetObject("NumericPlaine.Font"), System.Drawing.Font)
        Me.NumericPlaine.ImeMode = CType(resources.GetObject("NumericPlaine.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericPlaine.Location = CType(resources.GetObject("NumericPlaine.Location"), System.Drawing.Point)
        Me.NumericPlaine.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericPlaine.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericPlaine.Name = "NumericPlaine"
        Me.NumericPlaine.RightToLeft = CType(resources.GetObject("NumericPlaine.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericPlaine.Size = CType(resources.GetObject("NumericPlaine.Size"), System.Drawing.Size)
        Me.NumericPlaine.TabIndex = CType(resources.GetObject("NumericPlaine.TabIndex"), Integer)
        Me.NumericPlaine.TextAlign = CType(resources.GetObject("NumericPlaine.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericPlaine.ThousandsSeparator = CType(resources.GetObject("NumericPlaine.ThousandsSeparator"), Boolean)
        Me.NumericPlaine.UpDownAlign = CType(resources.GetObject("NumericPlaine.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericPlaine.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericPlaine.Visible = CType(resources.GetObject("NumericPlaine.Visible"), Boolean)
        '
        'LbTradRecup
        '
        Me.LbTradRecup.AccessibleDescription = resources.GetString("LbTradRecup.AccessibleDescription")
        Me.LbTradRecup.AccessibleName = resources.GetString("LbTradRecup.AccessibleName")
        Me.LbTradRecup.Anchor = CType(resources.GetObject("LbTradRecup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradRecup.AutoSize = CType(resources.GetObject("LbTradRecup.AutoSize"), Boolean)
        Me.LbTradRecup.Dock = CType(resources.GetObject("LbTradRecup.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradRecup.Enabled = CType(resources.GetObject("LbTradRecup.Enabled"), Boolean)
        Me.LbTradRecup.Font = CType(resources.GetObject("LbTradRecup.Font"), System.Drawing.Font)
        Me.LbTradRecup.Image = CType(resources.GetObject("LbTradRecup.Image"), System.Drawing.Image)
        Me.LbTradRecup.ImageAlign = CType(resources.GetObject("LbTradRecup.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradRecup.ImageIndex = CType(resources.GetObject("LbTradRecup.ImageIndex"), Integer)
        Me.LbTradRecup.ImeMode = CType(resources.GetObject("LbTradRecup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradRecup.Location = CType(resources.GetObject("LbTradRecup.Location"), System.Drawing.Point)
        Me.LbTradRecup.Name = "LbTradRecup"
        Me.LbTradRecup.RightToLeft = CType(resources.GetObject("LbTradRecup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradRecup.Size = CType(resources.GetObject("LbTradRecup.Size"), System.Drawing.Size)
        Me.LbTradRecup.TabIndex = CType(resources.GetObject("LbTradRecup.TabIndex"), Integer)
        Me.LbTradRecup.Text = resources.GetString("LbTradRecup.Text")
        Me.LbTradRecup.TextAlign = CType(resources.GetObject("LbTradRecup.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradRecup.Visible = CType(resources.GetObject("LbTradRecup.Visible"), Boolean)
        '
        'LbTradResis
        '
        Me.LbTradResis.AccessibleDescription = resources.GetString("LbTradResis.AccessibleDescription")
        Me.LbTradResis.AccessibleName = resources.GetString("LbTradResis.AccessibleName")
        Me.LbTradResis.Anchor = CType(resources.GetObject("LbTradResis.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradResis.AutoSize = CType(resources.GetObject("LbTradResis.AutoSize"), Boolean)
        Me.LbTradResis.Dock = CType(resources.GetObject("LbTradResis.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradResis.Enabled = CType(resources.GetObject("LbTradResis.Enabled"), Boolean)
        Me.LbTradResis.Font = CType(resources.GetObject("LbTradResis.Font"), System.Drawing.Font)
        Me.LbTradResis.Image = CType(resources.GetObject("LbTradResis.Image"), System.Drawing.Image)
        Me.LbTradResis.ImageAlign = CType(resources.GetObject("LbTradResis.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradResis.ImageIndex = CType(resources.GetObject("LbTradResis.ImageIndex"), Integer)
        Me.LbTradResis.ImeMode = CType(resources.GetObject("LbTradResis.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradResis.Location = CType(resources.GetObject("LbTradResis.Location"), System.Drawing.Point)
        Me.LbTradResis.Name = "LbTradResis"
        Me.LbTradResis.RightToLeft = CType(resources.GetObject("LbTradResis.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradResis.Size = CType(resources.GetObject("LbTradResis.Size"), System.Drawing.Size)
        Me.LbTradResis.TabIndex = CType(resources.GetObject("LbTradResis.TabIndex"), Integer)
        Me.LbTradResis.Text = resources.GetString("LbTradResis.Text")
        Me.LbTradResis.TextAlign = CType(resources.GetObject("LbTradResis.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradResis.Visible = CType(resources.GetObject("LbTradResis.Visible"), Boolean)
        '
        'LbTradEndur
        '
        Me.LbTradEndur.AccessibleDescription = resources.GetString("LbTradEndur.AccessibleDescription")
        Me.LbTradEndur.AccessibleName = resources.GetString("LbTradEndur.AccessibleName")
        Me.LbTradEndur.Anchor = CType(resources.GetObject("LbTradEndur.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradEndur.AutoSize = CType(resources.GetObject("LbTradEndur.AutoSize"), Boolean)
        Me.LbTradEndur.Dock = CType(resources.GetObject("LbTradEndur.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradEndur.Enabled = CType(resources.GetObject("LbTradEndur.Enabled"), Boolean)
        Me.LbTradEndur.Font = CType(resources.GetObject("LbTradEndur.Font"), System.Drawing.Font)
        Me.LbTradEndur.Image = CType(resources.GetObject("LbTradEndur.Image"), System.Drawing.Image)
        Me.LbTradEndur.ImageAlign = CType(resources.GetObject("LbTradEndur.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradEndur.ImageIndex = CType(resources.GetObject("LbTradEndur.ImageIndex"), Integer)
        Me.LbTradEndur.ImeMode = CType(resources.GetObject("LbTradEndur.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradEndur.Location = CType(resources.GetObject("LbTradEndur.Location"), System.Drawing.Point)
        Me.LbTradEndur.Name = "LbTradEndur"
        Me.LbTradEndur.RightToLeft = CType(resources.GetObject("LbTradEndur.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradEndur.Size = CType(resources.GetObject("LbTradEndur.Size"), System.Drawing.Size)
        Me.LbTradEndur.TabIndex = CType(resources.GetObject("LbTradEndur.TabIndex"), Integer)
        Me.LbTradEndur.Text = resources.GetString("LbTradEndur.Text")
        Me.LbTradEndur.TextAlign = CType(resources.GetObject("LbTradEndur.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradEndur.Visible = CType(resources.GetObject("LbTradEndur.Visible"), Boolean)
        '
        'LbTradAcceler
        '
        Me.LbTradAcceler.AccessibleDescription = resources.GetString("LbTradAcceler.AccessibleDescription")
        Me.LbTradAcceler.AccessibleName = resources.GetString("LbTradAcceler.AccessibleName")
        Me.LbTradAcceler.Anchor = CType(resources.GetObject("LbTradAcceler.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradAcceler.AutoSize = CType(resources.GetObject("LbTradAcceler.AutoSize"), Boolean)
        Me.LbTradAcceler.Dock = CType(resources.GetObject("LbTradAcceler.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradAcceler.Enabled = CType(resources.GetObject("LbTradAcceler.Enabled"), Boolean)
        Me.LbTradAcceler.Font = CType(resources.GetObject("LbTradAcceler.Font"), System.Drawing.Font)
        Me.LbTradAcceler.Image = CType(resources.GetObject("LbTradAcceler.Image"), System.Drawing.Image)
        Me.LbTradAcceler.ImageAlign = CType(resources.GetObject("LbTradAcceler.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradAcceler.ImageIndex = CType(resources.GetObject("LbTradAcceler.ImageIndex"), Integer)
        Me.LbTradAcceler.ImeMode = CType(resources.GetObject("LbTradAcceler.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradAcceler.Location = CType(resources.GetObject("LbTradAcceler.Location"), System.Drawing.Point)
        Me.LbTradAcceler.Name = "LbTradAcceler"
        Me.LbTradAcceler.RightToLeft = CType(resources.GetObject("LbTradAcceler.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradAcceler.Size = CType(resources.GetObject("LbTradAcceler.Size"), System.Drawing.Size)
        Me.LbTradAcceler.TabIndex = CType(resources.GetObject("LbTradAcceler.TabIndex"), Integer)
        Me.LbTradAcceler.Text = resources.GetString("LbTradAcceler.Text")
        Me.LbTradAcceler.TextAlign = CType(resources.GetObject("LbTradAcceler.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradAcceler.Visible = CType(resources.GetObject("LbTradAcceler.Visible"), Boolean)
        '
        'LbTradPave
        '
        Me.LbTradPave.AccessibleDescription = resources.GetString("LbTradPave.AccessibleDescription")
        Me.LbTradPave.AccessibleName = resources.GetString("LbTradPave.AccessibleName")
        Me.LbTradPave.Anchor = CType(resources.GetObject("LbTradPave.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradPave.AutoSize = CType(resources.GetObject("LbTradPave.AutoSize"), Boolean)
        Me.LbTradPave.Dock = CType(resources.GetObject("LbTradPave.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradPave.Enabled = CType(resources.GetObject("LbTradPave.Enabled"), Boolean)
        Me.LbTradPave.Font = CType(resources.GetObject("LbTradPave.Font"), System.Drawing.Font)
        Me.LbTradPave.Image = CType(resources.GetObject("LbTradPave.Image"), System.Drawing.Image)
        Me.LbTradPave.ImageAlign = CType(resources.GetObject("LbTradPave.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradPave.ImageIndex = CType(resources.GetObject("LbTradPave.ImageIndex"), Integer)
        Me.LbTradPave.ImeMode = CType(resources.GetObject("LbTradPave.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradPave.Location = CType(resources.GetObject("LbTradPave.Location"), System.Drawing.Point)
        Me.LbTradPave.Name = "LbTradPave"
        Me.LbTradPave.RightToLeft = CType(resources.GetObject("LbTradPave.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradPave.Size = CType(resources.GetObject("LbTradPave.Size"), System.Drawing.Size)
        Me.LbTradPave.TabIndex = CType(resources.GetObject("LbTradPave.TabIndex"), Integer)
        Me.LbTradPave.Text = resources.GetString("LbTradPave.Text")
        Me.LbTradPave.TextAlign = CType(resources.GetObject("LbTradPave.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradPave.Visible = CType(resources.GetObject("LbTradPave.Visible"), Boolean)
        '
        'LdTradMontagne
        '
        Me.LdTradMontagne.AccessibleDescription = resources.GetString("LdTradMontagne.AccessibleDescription")
        Me.LdTradMontagne.AccessibleName = resources.GetString("LdTradMontagne.AccessibleName")
        Me.LdTradMontagne.Anchor = CType(resources.GetObject("LdTradMontagne.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LdTradMontagne.AutoSize = CType(resources.GetObject("LdTradMontagne.AutoSize"), Boolean)
        Me.LdTradMontagne.Dock = CType(resources.GetObject("LdTradMontagne.Dock"), System.Windows.Forms.DockStyle)
        Me.LdTradMontagne.Enabled = CType(resources.GetObject("LdTradMontagne.Enabled"), Boolean)
        Me.LdTradMontagne.Font = CType(resources.GetObject("LdTradMontagne.Font"), System.Drawing.Font)
        Me.LdTradMontagne.Image = CType(resources.GetObject("LdTradMontagne.Image"), System.Drawing.Image)
        Me.LdTradMontagne.ImageAlign = CType(resources.GetObject("LdTradMontagne.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LdTradMontagne.ImageIndex = CType(resources.GetObject("LdTradMontagne.ImageIndex"), Integer)
        Me.LdTradMontagne.ImeMode = CType(resources.GetObject("LdTradMontagne.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LdTradMontagne.Location = CType(resources.GetObject("LdTradMontagne.Location"), System.Drawing.Point)
        Me.LdTradMontagne.Name = "LdTradMontagne"
        Me.LdTradMontagne.RightToLeft = CType(resources.GetObject("LdTradMontagne.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LdTradMontagne.Size = CType(resources.GetObject("LdTradMontagne.Size"), System.Drawing.Size)
        Me.LdTradMontagne.TabIndex = CType(resources.GetObject("LdTradMontagne.TabIndex"), Integer)
        Me.LdTradMontagne.Text = resources.GetString("LdTradMontagne.Text")
        Me.LdTradMontagne.TextAlign = CType(resources.GetObject("LdTradMontagne.TextAlign"), System.Drawing.ContentAlignment)
        Me.LdTradMontagne.Visible = CType(resources.GetObject("LdTradMontagne.Visible"), Boolean)
        '
        'LbTradPlaine
        '
        Me.LbTradPlaine.AccessibleDescription = resources.GetString("LbTradPlaine.AccessibleDescription")
        Me.LbTradPlaine.AccessibleName = resources.GetString("LbTradPlaine.AccessibleName")
        Me.LbTradPlaine.Anchor = CType(resources.GetObject("LbTradPlaine.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradPlaine.AutoSize = CType(resources.GetObject("LbTradPlaine.AutoSize"), Boolean)
        Me.LbTradPlaine.Dock = CType(resources.GetObject("LbTradPlaine.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradPlaine.Enabled = CType(resources.GetObject("LbTradPlaine.Enabled"), Boolean)
        Me.LbTradPlaine.Font = CType(resources.GetObject("LbTradPlaine.Font"), System.Drawing.Font)
        Me.LbTradPlaine.Image = CType(resources.GetObject("LbTradPlaine.Image"), System.Drawing.Image)
        Me.LbTradPlaine.ImageAlign = CType(resources.GetObject("LbTradPlaine.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradPlaine.ImageIndex = CType(resources.GetObject("LbTradPlaine.ImageIndex"), Integer)
        Me.LbTradPlaine.ImeMode = CType(resources.GetObject("LbTradPlaine.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradPlaine.Location = CType(resources.GetObject("LbTradPlaine.Location"), System.Drawing.Point)
        Me.LbTradPlaine.Name = "LbTradPlaine"
        Me.LbTradPlaine.RightToLeft = CType(resources.GetObject("LbTradPlaine.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradPlaine.Size = CType(resources.GetObject("LbTradPlaine.Size"), System.Drawing.Size)
        Me.LbTradPlaine.TabIndex = CType(resources.GetObject("LbTradPlaine.TabIndex"), Integer)
        Me.LbTradPlaine.Text = resources.GetString("LbTradPlaine.Text")
        Me.LbTradPlaine.TextAlign = CType(resources.GetObject("LbTradPlaine.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradPlaine.Visible = CType(resources.GetObject("LbTradPlaine.Visible"), Boolean)
        '
        'LbTradSprint
        '
        Me.LbTradSprint.AccessibleDescription = resources.GetString("LbTradSprint.AccessibleDescription")
        Me.LbTradSprint.AccessibleName = resources.GetString("LbTradSprint.AccessibleName")
        Me.LbTradSprint.Anchor = CType(resources.GetObject("LbTradSprint.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradSprint.AutoSize = CType(resources.GetObject("LbTradSprint.AutoSize"), Boolean)
        Me.LbTradSprint.Dock = CType(resources.GetObject("LbTradSprint.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradSprint.Enabled = CType(resources.GetObject("LbTradSprint.Enabled"), Boolean)
        Me.LbTradSprint.Font = CType(resources.GetObject("LbTradSprint.Font"), System.Drawing.Font)
        Me.LbTradSprint.Image = CType(resources.GetObject("LbTradSprint.Image"), System.Drawing.Image)
        Me.LbTradSprint.ImageAlign = CType(resources.GetObject("LbTradSprint.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradSprint.ImageIndex = CType(resources.GetObject("LbTradSprint.ImageIndex"), Integer)
        Me.LbTradSprint.ImeMode = CType(resources.GetObject("LbTradSprint.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradSprint.Location = CType(resources.GetObject("LbTradSprint.Location"), System.Drawing.Point)
        Me.LbTradSprint.Name = "LbTradSprint"
        Me.LbTradSprint.RightToLeft = CType(resources.GetObject("LbTradSprint.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradSprint.Size = CType(resources.GetObject("LbTradSprint.Size"), System.Drawing.Size)
        Me.LbTradSprint.TabIndex = CType(resources.GetObject("LbTradSprint.TabIndex"), Integer)
        Me.LbTradSprint.Text = resources.GetString("LbTradSprint.Text")
        Me.LbTradSprint.TextAlign = CType(resources.GetObject("LbTradSprint.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradSprint.Visible = CType(resources.GetObject("LbTradSprint.Visible"), Boolean)
        '
        'LbTradCLM
        '
        Me.LbTradCLM.AccessibleDescription = resources.GetString("LbTradCLM.AccessibleDescription")
        Me.LbTradCLM.AccessibleName = resources.GetString("LbTradCLM.AccessibleName")
        Me.LbTradCLM.Anchor = CType(resources.GetObject("LbTradCLM.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradCLM.AutoSize = CType(resources.GetObject("LbTradCLM.AutoSize"), Boolean)
        Me.LbTradCLM.Dock = CType(resources.GetObject("LbTradCLM.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradCLM.Enabled = CType(resources.GetObject("LbTradCLM.Enabled"), Boolean)
        Me.LbTradCLM.Font = CType(resources.GetObject("LbTradCLM.Font"), System.Drawing.Font)
        Me.LbTradCLM.Image = CType(resources.GetObject("LbTradCLM.Image"), System.Drawing.Image)
        Me.LbTradCLM.ImageAlign = CType(resources.GetObject("LbTradCLM.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradCLM.ImageIndex = CType(resources.GetObject("LbTradCLM.ImageIndex"), Integer)
        Me.LbTradCLM.ImeMode = CType(resources.GetObject("LbTradCLM.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradCLM.Location = CType(resources.GetObject("LbTradCLM.Location"), System.Drawing.Point)
        Me.LbTradCLM.Name = "LbTradCLM"
        Me.LbTradCLM.RightToLeft = CType(resources.GetObject("LbTradCLM.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradCLM.Size = CType(resources.GetObject("LbTradCLM.Size"), System.Drawing.Size)
        Me.LbTradCLM.TabIndex = CType(resources.GetObject("LbTradCLM.TabIndex"), Integer)
        Me.LbTradCLM.Text = resources.GetString("LbTradCLM.Text")
        Me.LbTradCLM.TextAlign = CType(resources.GetObject("LbTradCLM.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradCLM.Visible = CType(resources.GetObject("LbTradCLM.Visible"), Boolean)
        '
        'LdTradValon
        '
        Me.LdTradValon.AccessibleDescription = resources.GetString("LdTradValon.AccessibleDescription")
        Me.LdTradValon.AccessibleName = resources.GetString("LdTradValon.AccessibleName")
        Me.LdTradValon.Anchor = CType(resources.GetObject("LdTradValon.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LdTradValon.AutoSize = CType(resources.GetObject("LdTradValon.AutoSize"), Boolean)
        Me.LdTradValon.Dock = CType(resources.GetObject("LdTradValon.Dock"), System.Windows.Forms.DockStyle)
        Me.LdTradValon.Enabled = CType(resources.GetObject("LdTradValon.Enabled"), Boolean)
        Me.LdTradValon.Font = CType(resources.GetObject("LdTradValon.Font"), System.Drawing.Font)
        Me.LdTradValon.Image = CType(resources.GetObject("LdTradValon.Image"), System.Drawing.Image)
        Me.LdTradValon.ImageAlign = CType(resources.GetObject("LdTradValon.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LdTradValon.ImageIndex = CType(resources.GetObject("LdTradValon.ImageIndex"), Integer)
        Me.LdTradValon.ImeMode = CType(resources.GetObject("LdTradValon.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LdTradValon.Location = CType(resources.GetObject("LdTradValon.Location"), System.Drawing.Point)
        Me.LdTradValon.Name = "LdTradValon"
        Me.LdTradValon.RightToLeft = CType(resources.GetObject("LdTradValon.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LdTradValon.Size = CType(resources.GetObject("LdTradValon.Size"), System.Drawing.Size)
        Me.LdTradValon.TabIndex = CType(resources.GetObject("LdTradValon.TabIndex"), Integer)
        Me.LdTradValon.Text = resources.GetString("LdTradValon.Text")
        Me.LdTradValon.TextAlign = CType(resources.GetObject("LdTradValon.TextAlign"), System.Drawing.ContentAlignment)
        Me.LdTradValon.Visible = CType(resources.GetObject("LdTradValon.Visible"), Boolean)
        '
        'NumericValon
        '
        Me.NumericValon.AccessibleDescription = resources.GetString("NumericValon.AccessibleDescription")
        Me.NumericValon.AccessibleName = resources.GetString("NumericValon.AccessibleName")
        Me.NumericValon.Anchor = CType(resources.GetObject("NumericValon.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericValon.Dock = CType(resources.GetObject("NumericValon.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericValon.Enabled = CType(resources.GetObject("NumericValon.Enabled"), Boolean)
        Me.NumericValon.Font = CType(resources.GetObject("NumericValon.Font"), System.Drawing.Font)
        Me.NumericValon.ImeMode = CType(resources.GetObject("NumericValon.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericValon.Location = CType(resources.GetObject("NumericValon.Location"), System.Drawing.Point)
        Me.NumericValon.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericValon.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericValon.Name = "NumericValon"
        Me.NumericValon.RightToLeft = CType(resources.GetObject("NumericValon.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericValon.Size = CType(resources.GetObject("NumericValon.Size"), System.Drawing.Size)
        Me.NumericValon.TabIndex = CType(resources.GetObject("NumericValon.TabIndex"), Integer)
        Me.NumericValon.TextAlign = CType(resources.GetObject("NumericValon.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericValon.ThousandsSeparator = CType(resources.GetObject("NumericValon.ThousandsSeparator"), Boolean)
        Me.NumericValon.UpDownAlign = CType(resources.GetObject("NumericValon.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericValon.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericValon.Visible = CType(resources.GetObject("NumericValon.Visible"), Boolean)
        '
        'LbTradBaroud
        '
        Me.LbTradBaroud.AccessibleDescription = resources.GetString("LbTradBaroud.AccessibleDescription")
        Me.LbTradBaroud.AccessibleName = resources.GetString("LbTradBaroud.AccessibleName")
        Me.LbTradBaroud.Anchor = CType(resources.GetObject("LbTradBaroud.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradBaroud.AutoSize = CType(resources.GetObject("LbTradBaroud.AutoSize"), Boolean)
        Me.LbTradBaroud.Dock = CType(resources.GetObject("LbTradBaroud.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradBaroud.Enabled = CType(resources.GetObject("LbTradBaroud.Enabled"), Boolean)
        Me.LbTradBaroud.Font = CType(resources.GetObject("LbTradBaroud.Font"), System.Drawing.Font)
        Me.LbTradBaroud.Image = CType(resources.GetObject("LbTradBaroud.Image"), System.Drawing.Image)
        Me.LbTradBaroud.ImageAlign = CType(resources.GetObject("LbTradBaroud.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradBaroud.ImageIndex = CType(resources.GetObject("LbTradBaroud.ImageIndex"), Integer)
        Me.LbTradBaroud.ImeMode = CType(resources.GetObject("LbTradBaroud.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradBaroud.Location = CType(resources.GetObject("LbTradBaroud.Location"), System.Drawing.Point)
        Me.LbTradBaroud.Name = "LbTradBaroud"
        Me.LbTradBaroud.RightToLeft = CType(resources.GetObject("LbTradBaroud.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradBaroud.Size = CType(resources.GetObject("LbTradBaroud.Size"), System.Drawing.Size)
        Me.LbTradBaroud.TabIndex = CType(resources.GetObject("LbTradBaroud.TabIndex"), Integer)
        Me.LbTradBaroud.Text = resources.GetString("LbTradBaroud.Text")
        Me.LbTradBaroud.TextAlign = CType(resources.GetObject("LbTradBaroud.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradBaroud.Visible = CType(resources.GetObject("LbTradBaroud.Visible"), Boolean)
        '
        'NumericBaroud
        '
        Me.NumericBaroud.AccessibleDescription = resources.GetString("NumericBaroud.AccessibleDescription")
        Me.NumericBaroud.AccessibleName = resources.GetString("NumericBaroud.AccessibleName")
        Me.NumericBaroud.Anchor = CType(resources.GetObject("NumericBaroud.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericBaroud.Dock = CType(resources.GetObject("NumericBaroud.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericBaroud.Enabled = CType(resources.GetObject("NumericBaroud.Enabled"), Boolean)
        Me.NumericBaroud.Font = CType(resources.GetObject("NumericBaroud.Font"), System.Drawing.Font)
        Me.NumericBaroud.ImeMode = CType(resources.GetObject("NumericBaroud.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericBaroud.Location = CType(resources.GetObject("NumericBaroud.Location"), System.Drawing.Point)
        Me.NumericBaroud.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericBaroud.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericBaroud.Name = "NumericBaroud"
        Me.NumericBaroud.RightToLeft = CType(resources.GetObject("NumericBaroud.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericBaroud.Size = CType(resources.GetObject("NumericBaroud.Size"), System.Drawing.Size)
        Me.NumericBaroud.TabIndex = CType(resources.GetObject("NumericBaroud.TabIndex"), Integer)
        Me.NumericBaroud.TextAlign = CType(resources.GetObject("NumericBaroud.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericBaroud.ThousandsSeparator = CType(resources.GetObject("NumericBaroud.ThousandsSeparator"), Boolean)
        Me.NumericBaroud.UpDownAlign = CType(resources.GetObject("NumericBaroud.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericBaroud.Value = New Decimal(New Integer() {53, 0, 0, 0})
        Me.NumericBaroud.Visible = CType(resources.GetObject("NumericBaroud.Visible"), Boolean)
        '
        'LbTradDescend
        '
        Me.LbTradDescend.AccessibleDescription = resources.GetString("LbTradDescend.AccessibleDescription")
        Me.LbTradDescend.AccessibleName = resources.GetString("LbTradDescend.AccessibleName")
        Me.LbTradDescend.Anchor = CType(resources.GetObject("LbTradDescend.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradDescend.AutoSize = CType(resources.GetObject("LbTradDescend.AutoSize"), Boolean)
        Me.LbTradDescend.Dock = CType(resources.GetObject("LbTradDescend.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradDescend.Enabled = CType(resources.GetObject("LbTradDescend.Enabled"), Boolean)
        Me.LbTradDescend.Font = CType(resources.GetObject("LbTradDescend.Font"), System.Drawing.Font)
        Me.LbTradDescend.Image = CType(resources.GetObject("LbTradDescend.Image"), System.Drawing.Image)
        Me.LbTradDescend.ImageAlign = CType(resources.GetObject("LbTradDescend.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradDescend.ImageIndex = CType(resources.GetObject("LbTradDescend.ImageIndex"), Integer)
        Me.LbTradDescend.ImeMode = CType(resources.GetObject("LbTradDescend.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradDescend.Location = CType(resources.GetObject("LbTradDescend.Location"), System.Drawing.Point)
        Me.LbTradDescend.Name = "LbTradDescend"
        Me.LbTradDescend.RightToLeft = CType(resources.GetObject("LbTradDescend.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradDescend.Size = CType(resources.GetObject("LbTradDescend.Size"), System.Drawing.Size)
        Me.LbTradDescend.TabIndex = CType(resources.GetObject("LbTradDescend.TabIndex"), Integer)
        Me.LbTradDescend.Text = resources.GetString("LbTradDescend.Text")
        Me.LbTradDescend.TextAlign = CType(resources.GetObject("LbTradDescend.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradDescend.Visible = CType(resources.GetObject("LbTradDescend.Visible"), Boolean)
        '
        'NumericDescend
        '
        Me.NumericDescend.AccessibleDescription = resources.GetString("NumericDescend.AccessibleDescription")
        Me.NumericDescend.AccessibleName = resources.GetString("NumericDescend.AccessibleName")
        Me.NumericDescend.Anchor = CType(resources.GetObject("NumericDescend.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericDescend.Dock = CType(resources.GetObject("NumericDescend.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericDescend.Enabled = CType(resources.GetObject("NumericDescend.Enabled"), Boolean)
        Me.NumericDescend.Font = CType(resources.GetObject("NumericDescend.Font"), System.Drawing.Font)
        Me.NumericDescend.ImeMode = CType(resources.GetObject("NumericDescend.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericDescend.Location = CType(resources.GetObject("NumericDescend.Location"), System.Drawing.Point)
        Me.NumericDescend.Maximum = New Decimal(New Integer() {85, 0, 0, 0})
        Me.NumericDescend.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericDescend.Name = "NumericDescend"
        Me.NumericDescend.RightToLeft = CType(resources.GetObject("NumericDescend.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericDescend.Size = CType(resources.GetObject("NumericDescend.Size"), System.Drawing.Size)
        Me.NumericDescend.TabIndex = CType(resources.GetObject("NumericDescend.TabIndex"), Integer)
        Me.NumericDescend.TextAlign = CType(resources.GetObject("NumericDescend.TextAlign"), System.Windows.Forms.HorizontalAlignment)
    End Sub

End Class
