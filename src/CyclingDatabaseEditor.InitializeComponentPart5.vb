Partial Public Class CyclingDatabaseEditor

    Inherits System.Windows.Forms.Form


    '''<summary>
    '''Méthode requise pour la prise en charge du Concepteur - ne modifiez pas
    '''le contenu de cette méthode avec l'éditeur de code.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CyclingDatabaseEditor))
        '
        'NumericDescend
        '
        Me.NumericDescend.ThousandsSeparator = CType(resources.GetObject("NumericDescend.ThousandsSeparator"), Boolean)
        Me.NumericDescend.UpDownAlign = CType(resources.GetObject("NumericDescend.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericDescend.Value = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericDescend.Visible = CType(resources.GetObject("NumericDescend.Visible"), Boolean)
        '
        'LbTradPot
        '
        Me.LbTradPot.AccessibleDescription = resources.GetString("LbTradPot.AccessibleDescription")
        Me.LbTradPot.AccessibleName = resources.GetString("LbTradPot.AccessibleName")
        Me.LbTradPot.Anchor = CType(resources.GetObject("LbTradPot.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradPot.AutoSize = CType(resources.GetObject("LbTradPot.AutoSize"), Boolean)
        Me.LbTradPot.Dock = CType(resources.GetObject("LbTradPot.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradPot.Enabled = CType(resources.GetObject("LbTradPot.Enabled"), Boolean)
        Me.LbTradPot.Font = CType(resources.GetObject("LbTradPot.Font"), System.Drawing.Font)
        Me.LbTradPot.Image = CType(resources.GetObject("LbTradPot.Image"), System.Drawing.Image)
        Me.LbTradPot.ImageAlign = CType(resources.GetObject("LbTradPot.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradPot.ImageIndex = CType(resources.GetObject("LbTradPot.ImageIndex"), Integer)
        Me.LbTradPot.ImeMode = CType(resources.GetObject("LbTradPot.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradPot.Location = CType(resources.GetObject("LbTradPot.Location"), System.Drawing.Point)
        Me.LbTradPot.Name = "LbTradPot"
        Me.LbTradPot.RightToLeft = CType(resources.GetObject("LbTradPot.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradPot.Size = CType(resources.GetObject("LbTradPot.Size"), System.Drawing.Size)
        Me.LbTradPot.TabIndex = CType(resources.GetObject("LbTradPot.TabIndex"), Integer)
        Me.LbTradPot.Text = resources.GetString("LbTradPot.Text")
        Me.LbTradPot.TextAlign = CType(resources.GetObject("LbTradPot.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradPot.Visible = CType(resources.GetObject("LbTradPot.Visible"), Boolean)
        '
        'NumericPot
        '
        Me.NumericPot.AccessibleDescription = resources.GetString("NumericPot.AccessibleDescription")
        Me.NumericPot.AccessibleName = resources.GetString("NumericPot.AccessibleName")
        Me.NumericPot.Anchor = CType(resources.GetObject("NumericPot.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericPot.Dock = CType(resources.GetObject("NumericPot.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericPot.Enabled = CType(resources.GetObject("NumericPot.Enabled"), Boolean)
        Me.NumericPot.Font = CType(resources.GetObject("NumericPot.Font"), System.Drawing.Font)
        Me.NumericPot.ImeMode = CType(resources.GetObject("NumericPot.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericPot.Location = CType(resources.GetObject("NumericPot.Location"), System.Drawing.Point)
        Me.NumericPot.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericPot.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericPot.Name = "NumericPot"
        Me.NumericPot.RightToLeft = CType(resources.GetObject("NumericPot.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericPot.Size = CType(resources.GetObject("NumericPot.Size"), System.Drawing.Size)
        Me.NumericPot.TabIndex = CType(resources.GetObject("NumericPot.TabIndex"), Integer)
        Me.NumericPot.TextAlign = CType(resources.GetObject("NumericPot.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericPot.ThousandsSeparator = CType(resources.GetObject("NumericPot.ThousandsSeparator"), Boolean)
        Me.NumericPot.UpDownAlign = CType(resources.GetObject("NumericPot.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericPot.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericPot.Visible = CType(resources.GetObject("NumericPot.Visible"), Boolean)
        '
        'LbTradExploded
        '
        Me.LbTradExploded.AccessibleDescription = resources.GetString("LbTradExploded.AccessibleDescription")
        Me.LbTradExploded.AccessibleName = resources.GetString("LbTradExploded.AccessibleName")
        Me.LbTradExploded.Anchor = CType(resources.GetObject("LbTradExploded.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradExploded.AutoSize = CType(resources.GetObject("LbTradExploded.AutoSize"), Boolean)
        Me.LbTradExploded.Dock = CType(resources.GetObject("LbTradExploded.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradExploded.Enabled = CType(resources.GetObject("LbTradExploded.Enabled"), Boolean)
        Me.LbTradExploded.Font = CType(resources.GetObject("LbTradExploded.Font"), System.Drawing.Font)
        Me.LbTradExploded.Image = CType(resources.GetObject("LbTradExploded.Image"), System.Drawing.Image)
        Me.LbTradExploded.ImageAlign = CType(resources.GetObject("LbTradExploded.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradExploded.ImageIndex = CType(resources.GetObject("LbTradExploded.ImageIndex"), Integer)
        Me.LbTradExploded.ImeMode = CType(resources.GetObject("LbTradExploded.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradExploded.Location = CType(resources.GetObject("LbTradExploded.Location"), System.Drawing.Point)
        Me.LbTradExploded.Name = "LbTradExploded"
        Me.LbTradExploded.RightToLeft = CType(resources.GetObject("LbTradExploded.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradExploded.Size = CType(resources.GetObject("LbTradExploded.Size"), System.Drawing.Size)
        Me.LbTradExploded.TabIndex = CType(resources.GetObject("LbTradExploded.TabIndex"), Integer)
        Me.LbTradExploded.Text = resources.GetString("LbTradExploded.Text")
        Me.LbTradExploded.TextAlign = CType(resources.GetObject("LbTradExploded.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradExploded.Visible = CType(resources.GetObject("LbTradExploded.Visible"), Boolean)
        '
        'CbExploded
        '
        Me.CbExploded.AccessibleDescription = resources.GetString("CbExploded.AccessibleDescription")
        Me.CbExploded.AccessibleName = resources.GetString("CbExploded.AccessibleName")
        Me.CbExploded.Anchor = CType(resources.GetObject("CbExploded.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CbExploded.BackgroundImage = CType(resources.GetObject("CbExploded.BackgroundImage"), System.Drawing.Image)
        Me.CbExploded.Dock = CType(resources.GetObject("CbExploded.Dock"), System.Windows.Forms.DockStyle)
        Me.CbExploded.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbExploded.Enabled = CType(resources.GetObject("CbExploded.Enabled"), Boolean)
        Me.CbExploded.Font = CType(resources.GetObject("CbExploded.Font"), System.Drawing.Font)
        Me.CbExploded.ImeMode = CType(resources.GetObject("CbExploded.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CbExploded.IntegralHeight = CType(resources.GetObject("CbExploded.IntegralHeight"), Boolean)
        Me.CbExploded.ItemHeight = CType(resources.GetObject("CbExploded.ItemHeight"), Integer)
        Me.CbExploded.Location = CType(resources.GetObject("CbExploded.Location"), System.Drawing.Point)
        Me.CbExploded.MaxDropDownItems = CType(resources.GetObject("CbExploded.MaxDropDownItems"), Integer)
        Me.CbExploded.MaxLength = CType(resources.GetObject("CbExploded.MaxLength"), Integer)
        Me.CbExploded.Name = "CbExploded"
        Me.CbExploded.RightToLeft = CType(resources.GetObject("CbExploded.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CbExploded.Size = CType(resources.GetObject("CbExploded.Size"), System.Drawing.Size)
        Me.CbExploded.TabIndex = CType(resources.GetObject("CbExploded.TabIndex"), Integer)
        Me.CbExploded.Text = resources.GetString("CbExploded.Text")
        Me.CbExploded.Visible = CType(resources.GetObject("CbExploded.Visible"), Boolean)
        '
        'NumericLevelPoints
        '
        Me.NumericLevelPoints.AccessibleDescription = resources.GetString("NumericLevelPoints.AccessibleDescription")
        Me.NumericLevelPoints.AccessibleName = resources.GetString("NumericLevelPoints.AccessibleName")
        Me.NumericLevelPoints.Anchor = CType(resources.GetObject("NumericLevelPoints.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericLevelPoints.Dock = CType(resources.GetObject("NumericLevelPoints.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericLevelPoints.Enabled = CType(resources.GetObject("NumericLevelPoints.Enabled"), Boolean)
        Me.NumericLevelPoints.Font = CType(resources.GetObject("NumericLevelPoints.Font"), System.Drawing.Font)
        Me.NumericLevelPoints.ImeMode = CType(resources.GetObject("NumericLevelPoints.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericLevelPoints.Location = CType(resources.GetObject("NumericLevelPoints.Location"), System.Drawing.Point)
        Me.NumericLevelPoints.Name = "NumericLevelPoints"
        Me.NumericLevelPoints.RightToLeft = CType(resources.GetObject("NumericLevelPoints.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericLevelPoints.Size = CType(resources.GetObject("NumericLevelPoints.Size"), System.Drawing.Size)
        Me.NumericLevelPoints.TabIndex = CType(resources.GetObject("NumericLevelPoints.TabIndex"), Integer)
        Me.NumericLevelPoints.TextAlign = CType(resources.GetObject("NumericLevelPoints.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericLevelPoints.ThousandsSeparator = CType(resources.GetObject("NumericLevelPoints.ThousandsSeparator"), Boolean)
        Me.NumericLevelPoints.UpDownAlign = CType(resources.GetObject("NumericLevelPoints.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericLevelPoints.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericLevelPoints.Visible = CType(resources.GetObject("NumericLevelPoints.Visible"), Boolean)
        '
        'NumericLevel
        '
        Me.NumericLevel.AccessibleDescription = resources.GetString("NumericLevel.AccessibleDescription")
        Me.NumericLevel.AccessibleName = resources.GetString("NumericLevel.AccessibleName")
        Me.NumericLevel.Anchor = CType(resources.GetObject("NumericLevel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NumericLevel.Dock = CType(resources.GetObject("NumericLevel.Dock"), System.Windows.Forms.DockStyle)
        Me.NumericLevel.Enabled = CType(resources.GetObject("NumericLevel.Enabled"), Boolean)
        Me.NumericLevel.Font = CType(resources.GetObject("NumericLevel.Font"), System.Drawing.Font)
        Me.NumericLevel.ImeMode = CType(resources.GetObject("NumericLevel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NumericLevel.Location = CType(resources.GetObject("NumericLevel.Location"), System.Drawing.Point)
        Me.NumericLevel.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericLevel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericLevel.Name = "NumericLevel"
        Me.NumericLevel.RightToLeft = CType(resources.GetObject("NumericLevel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NumericLevel.Size = CType(resources.GetObject("NumericLevel.Size"), System.Drawing.Size)
        Me.NumericLevel.TabIndex = CType(resources.GetObject("NumericLevel.TabIndex"), Integer)
        Me.NumericLevel.TextAlign = CType(resources.GetObject("NumericLevel.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NumericLevel.ThousandsSeparator = CType(resources.GetObject("NumericLevel.ThousandsSeparator"), Boolean)
        Me.NumericLevel.UpDownAlign = CType(resources.GetObject("NumericLevel.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.NumericLevel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericLevel.Visible = CType(resources.GetObject("NumericLevel.Visible"), Boolean)
        '
        'LbTradLevel
        '
        Me.LbTradLevel.AccessibleDescription = resources.GetString("LbTradLevel.AccessibleDescription")
        Me.LbTradLevel.AccessibleName = resources.GetString("LbTradLevel.AccessibleName")
        Me.LbTradLevel.Anchor = CType(resources.GetObject("LbTradLevel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradLevel.AutoSize = CType(resources.GetObject("LbTradLevel.AutoSize"), Boolean)
        Me.LbTradLevel.Dock = CType(resources.GetObject("LbTradLevel.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradLevel.Enabled = CType(resources.GetObject("LbTradLevel.Enabled"), Boolean)
        Me.LbTradLevel.Font = CType(resources.GetObject("LbTradLevel.Font"), System.Drawing.Font)
        Me.LbTradLevel.Image = CType(resources.GetObject("LbTradLevel.Image"), System.Drawing.Image)
        Me.LbTradLevel.ImageAlign = CType(resources.GetObject("LbTradLevel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradLevel.ImageIndex = CType(resources.GetObject("LbTradLevel.ImageIndex"), Integer)
        Me.LbTradLevel.ImeMode = CType(resources.GetObject("LbTradLevel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradLevel.Location = CType(resources.GetObject("LbTradLevel.Location"), System.Drawing.Point)
        Me.LbTradLevel.Name = "LbTradLevel"
        Me.LbTradLevel.RightToLeft = CType(resources.GetObject("LbTradLevel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradLevel.Size = CType(resources.GetObject("LbTradLevel.Size"), System.Drawing.Size)
        Me.LbTradLevel.TabIndex = CType(resources.GetObject("LbTradLevel.TabIndex"), Integer)
        Me.LbTradLevel.Text = resources.GetString("LbTradLevel.Text")
        Me.LbTradLevel.TextAlign = CType(resources.GetObject("LbTradLevel.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradLevel.Visible = CType(resources.GetObject("LbTradLevel.Visible"), Boolean)
        '
        'LbTradLevelPoints
        '
        Me.LbTradLevelPoints.AccessibleDescription = resources.GetString("LbTradLevelPoints.AccessibleDescription")
        Me.LbTradLevelPoints.AccessibleName = resources.GetString("LbTradLevelPoints.AccessibleName")
        Me.LbTradLevelPoints.Anchor = CType(resources.GetObject("LbTradLevelPoints.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradLevelPoints.AutoSize = CType(resources.GetObject("LbTradLevelPoints.AutoSize"), Boolean)
        Me.LbTradLevelPoints.Dock = CType(resources.GetObject("LbTradLevelPoints.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradLevelPoints.Enabled = CType(resources.GetObject("LbTradLevelPoints.Enabled"), Boolean)
        Me.LbTradLevelPoints.Font = CType(resources.GetObject("LbTradLevelPoints.Font"), System.Drawing.Font)
        Me.LbTradLevelPoints.Image = CType(resources.GetObject("LbTradLevelPoints.Image"), System.Drawing.Image)
        Me.LbTradLevelPoints.ImageAlign = CType(resources.GetObject("LbTradLevelPoints.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradLevelPoints.ImageIndex = CType(resources.GetObject("LbTradLevelPoints.ImageIndex"), Integer)
        Me.LbTradLevelPoints.ImeMode = CType(resources.GetObject("LbTradLevelPoints.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradLevelPoints.Location = CType(resources.GetObject("LbTradLevelPoints.Location"), System.Drawing.Point)
        Me.LbTradLevelPoints.Name = "LbTradLevelPoints"
        Me.LbTradLevelPoints.RightToLeft = CType(resources.GetObject("LbTradLevelPoints.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradLevelPoints.Size = CType(resources.GetObject("LbTradLevelPoints.Size"), System.Drawing.Size)
        Me.LbTradLevelPoints.TabIndex = CType(resources.GetObject("LbTradLevelPoints.TabIndex"), Integer)
        Me.LbTradLevelPoints.Text = resources.GetString("LbTradLevelPoints.Text")
        Me.LbTradLevelPoints.TextAlign = CType(resources.GetObject("LbTradLevelPoints.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradLevelPoints.Visible = CType(resources.GetObject("LbTradLevelPoints.Visible"), Boolean)
        '
        'GbTradCaracSup
        '
        Me.GbTradCaracSup.AccessibleDescription = resources.GetString("GbTradCaracSup.AccessibleDescription")
        Me.GbTradCaracSup.AccessibleName = resources.GetString("GbTradCaracSup.AccessibleName")
        Me.GbTradCaracSup.Anchor = CType(resources.GetObject("GbTradCaracSup.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GbTradCaracSup.BackgroundImage = CType(resources.GetObject("GbTradCaracSup.BackgroundImage"), System.Drawing.Image)
        Me.GbTradCaracSup.Controls.Add(Me.LbTradPot)
        Me.GbTradCaracSup.Controls.Add(Me.NumericPot)
        Me.GbTradCaracSup.Controls.Add(Me.NumericLevel)
        Me.GbTradCaracSup.Controls.Add(Me.LbTradLevel)
        Me.GbTradCaracSup.Controls.Add(Me.NumericLevelPoints)
        Me.GbTradCaracSup.Controls.Add(Me.LbTradLevelPoints)
        Me.GbTradCaracSup.Controls.Add(Me.LbTradExploded)
        Me.GbTradCaracSup.Controls.Add(Me.CbExploded)
        Me.GbTradCaracSup.Dock = CType(resources.GetObject("GbTradCaracSup.Dock"), System.Windows.Forms.DockStyle)
        Me.GbTradCaracSup.Enabled = CType(resources.GetObject("GbTradCaracSup.Enabled"), Boolean)
        Me.GbTradCaracSup.Font = CType(resources.GetObject("GbTradCaracSup.Font"), System.Drawing.Font)
        Me.GbTradCaracSup.ImeMode = CType(resources.GetObject("GbTradCaracSup.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GbTradCaracSup.Location = CType(resources.GetObject("GbTradCaracSup.Location"), System.Drawing.Point)
        Me.GbTradCaracSup.Name = "GbTradCaracSup"
        Me.GbTradCaracSup.RightToLeft = CType(resources.GetObject("GbTradCaracSup.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GbTradCaracSup.Size = CType(resources.GetObject("GbTradCaracSup.Size"), System.Drawing.Size)
        Me.GbTradCaracSup.TabIndex = CType(resources.GetObject("GbTradCaracSup.TabIndex"), Integer)
        Me.GbTradCaracSup.TabStop = False
        Me.GbTradCaracSup.Text = resources.GetString("GbTradCaracSup.Text")
        Me.GbTradCaracSup.Visible = CType(resources.GetObject("GbTradCaracSup.Visible"), Boolean)
        '
        'pCyclist
        '
        Me.pCyclist.AccessibleDescription = resources.GetString("pCyclist.AccessibleDescription")
        Me.pCyclist.AccessibleName = resources.GetString("pCyclist.AccessibleName")
        Me.pCyclist.Anchor = CType(resources.GetObject("pCyclist.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pCyclist.AutoScroll = CType(resources.GetObject("pCyclist.AutoScroll"), Boolean)
        Me.pCyclist.AutoScrollMargin = CType(resources.GetObject("pCyclist.AutoScrollMargin"), System.Drawing.Size)
        Me.pCyclist.AutoScrollMinSize = CType(resources.GetObject("pCyclist.AutoScrollMinSize"), System.Drawing.Size)
        Me.pCyclist.BackgroundImage = CType(resources.GetObject("pCyclist.BackgroundImage"), System.Drawing.Image)
        Me.pCyclist.Controls.Add(Me.GbTradCarac)
        Me.pCyclist.Controls.Add(Me.GbTradCyclist)
        Me.pCyclist.Controls.Add(Me.GbTradCaracSup)
        Me.pCyclist.Dock = CType(resources.GetObject("pCyclist.Dock"), System.Windows.Forms.DockStyle)
        Me.pCyclist.Enabled = CType(resources.GetObject("pCyclist.Enabled"), Boolean)
        Me.pCyclist.Font = CType(resources.GetObject("pCyclist.Font"), System.Drawing.Font)
        Me.pCyclist.ImeMode = CType(resources.GetObject("pCyclist.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pCyclist.Location = CType(resources.GetObject("pCyclist.Location"), System.Drawing.Point)
        Me.pCyclist.Name = "pCyclist"
        Me.pCyclist.RightToLeft = CType(resources.GetObject("pCyclist.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pCyclist.Size = CType(resources.GetObject("pCyclist.Size"), System.Drawing.Size)
        Me.pCyclist.TabIndex = CType(resources.GetObject("pCyclist.TabIndex"), Integer)
        Me.pCyclist.Text = resources.GetString("pCyclist.Text")
        Me.pCyclist.Visible = CType(resources.GetObject("pCyclist.Visible"), Boolean)
        '
        'bShowHideCarac
        '
        Me.bShowHideCarac.AccessibleDescription = resources.GetString("bShowHideCarac.AccessibleDescription")
        Me.bShowHideCarac.AccessibleName = resources.GetString("bShowHideCarac.AccessibleName")
        Me.bShowHideCarac.Anchor = CType(resources.GetObject("bShowHideCarac.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.bShowHideCarac.BackgroundImage = CType(resources.GetObject("bShowHideCarac.BackgroundImage"), System.Drawing.Image)
        Me.bShowHideCarac.Dock = CType(resources.GetObject("bShowHideCarac.Dock"), System.Windows.Forms.DockStyle)
        Me.bShowHideCarac.Enabled = CType(resources.GetObject("bShowHideCarac.Enabled"), Boolean)
        Me.bShowHideCarac.FlatStyle = CType(resources.GetObject("bShowHideCarac.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.bShowHideCarac.Font = CType(resources.GetObject("bShowHideCarac.Font"), System.Drawing.Font)
        Me.bShowHideCarac.Image = CType(resources.GetObject("bShowHideCarac.Image"), System.Drawing.Image)
        Me.bShowHideCarac.ImageAlign = CType(resources.GetObject("bShowHideCarac.ImageAlign"), System.Drawing.ContentAlignment)
        Me.bShowHideCarac.ImageIndex = CType(resources.GetObject("bShowHideCarac.ImageIndex"), Integer)
        Me.bShowHideCarac.ImeMode = CType(resources.GetObject("bShowHideCarac.ImeMode"), System.Windows.Forms.ImeMode)
        Me.bShowHideCarac.Location = CType(resources.GetObject("bShowHideCarac.Location"), System.Drawing.Point)
        Me.bShowHideCarac.Name = "bShowHideCarac"
        Me.bShowHideCarac.RightToLeft = CType(resources.GetObject("bShowHideCarac.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.bShowHideCarac.Size = CType(resources.GetObject("bShowHideCarac.Size"), System.Drawing.Size)
        Me.bShowHideCarac.TabIndex = CType(resources.GetObject("bShowHideCarac.TabIndex"), Integer)
        Me.bShowHideCarac.Text = resources.GetString("bShowHideCarac.Text")
        Me.bShowHideCarac.TextAlign = CType(resources.GetObject("bShowHideCarac.TextAlign"), System.Drawing.ContentAlignment)
        Me.bShowHideCarac.Visible = CType(resources.GetObject("bShowHideCarac.Visible"), Boolean)
        '
        'pTeam
        '
        Me.pTeam.AccessibleDescription = resources.GetString("pTeam.AccessibleDescription")
        Me.pTeam.AccessibleName = resources.GetString("pTeam.AccessibleName")
        Me.pTeam.Anchor = CType(resources.GetObject("pTeam.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.pTeam.AutoScroll = CType(resources.GetObject("pTeam.AutoScroll"), Boolean)
        Me.pTeam.AutoScrollMargin = CType(resources.GetObject("pTeam.AutoScrollMargin"), System.Drawing.Size)
        Me.pTeam.AutoScrollMinSize = CType(resources.GetObject("pTeam.AutoScrollMinSize"), System.Drawing.Size)
        Me.pTeam.BackgroundImage = CType(resources.GetObject("pTeam.BackgroundImage"), System.Drawing.Image)
        Me.pTeam.Controls.Add(Me.gbTeam)
        Me.pTeam.Dock = CType(resources.GetObject("pTeam.Dock"), System.Windows.Forms.DockStyle)
        Me.pTeam.Enabled = CType(resources.GetObject("pTeam.Enabled"), Boolean)
        Me.pTeam.Font = CType(resources.GetObject("pTeam.Font"), System.Drawing.Font)
        Me.pTeam.ImeMode = CType(resources.GetObject("pTeam.ImeMode"), System.Windows.Forms.ImeMode)
        Me.pTeam.Location = CType(resources.GetObject("pTeam.Location"), System.Drawing.Point)
        Me.pTeam.Name = "pTeam"
        Me.pTeam.RightToLeft = CType(resources.GetObject("pTeam.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.pTeam.Size = CType(resources.GetObject("pTeam.Size"), System.Drawing.Size)
        Me.pTeam.TabIndex = CType(resources.GetObject("pTeam.TabIndex"), Integer)
        Me.pTeam.Text = resources.GetString("pTeam.Text")
        Me.pTeam.Visible = CType(resources.GetObject("pTeam.Visible"), Boolean)
        '
        'gbTeam
        '
        Me.gbTeam.AccessibleDescription = resources.GetString("gbTeam.AccessibleDescription")
        Me.gbTeam.AccessibleName = resources.GetString("gbTeam.AccessibleName")
        Me.gbTeam.Anchor = CType(resources.GetObject("gbTeam.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.gbTeam.BackgroundImage = CType(resources.GetObject("gbTeam.BackgroundImage"), System.Drawing.Image)
        Me.gbTeam.Controls.Add(Me.CbDivision)
        Me.gbTeam.Controls.Add(Me.CbTeamCountry_Adm)
        Me.gbTeam.Controls.Add(Me.CbTeamCountry)
        Me.gbTeam.Controls.Add(Me.tbMail)
        Me.gbTeam.Controls.Add(Me.LbTradMail)
        Me.gbTeam.Controls.Add(Me.tbBudget)
        Me.gbTeam.Controls.Add(Me.LbTradBudget)
        Me.gbTeam.Controls.Add(Me.tbRankLastYear)
        Me.gbTeam.Controls.Add(Me.LbTradRankLastYear)
        Me.gbTeam.Controls.Add(Me.LbTradDivision)
        Me.gbTeam.Controls.Add(Me.LbTradTeamCountry_Adm)
        Me.gbTeam.Controls.Add(Me.LbTradTeamCountry)
        Me.gbTeam.Controls.Add(Me.tbName_Short)
        Me.gbTeam.Controls.Add(Me.LbTradName_Short)
        Me.gbTeam.Controls.Add(Me.tbAbrev)
        Me.gbTeam.Controls.Add(Me.LbTradAbrev)
        Me.gbTeam.Controls.Add(Me.tbTeamName)
        Me.gbTeam.Controls.Add(Me.LbTradTeamName)
        Me.gbTeam.Dock = CType(resources.GetObject("gbTeam.Dock"), System.Windows.Forms.DockStyle)
        Me.gbTeam.Enabled = CType(resources.GetObject("gbTeam.Enabled"), Boolean)
        Me.gbTeam.Font = CType(resources.GetObject("gbTeam.Font"), System.Drawing.Font)
        Me.gbTeam.ImeMode = CType(resources.GetObject("gbTeam.ImeMode"), System.Windows.Forms.ImeMode)
        Me.gbTeam.Location = CType(resources.GetObject("gbTeam.Location"), System.Drawing.Point)
        Me.gbTeam.Name = "gbTeam"
        Me.gbTeam.RightToLeft = CType(resources.GetObject("gbTeam.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.gbTeam.Size = CType(resources.GetObject("gbTeam.Size"), System.Drawing.Size)
        Me.gbTeam.TabIndex = CType(resources.GetObject("gbTeam.TabIndex"), Integer)
        Me.gbTeam.TabStop = False
        Me.gbTeam.Text = resources.GetString("gbTeam.Text")
        Me.gbTeam.Visible = CType(resources.GetObject("gbTeam.Visible"), Boolean)
        '
        'CbDivision
        '
        Me.CbDivision.AccessibleDescription = resources.GetString("CbDivision.AccessibleDescription")
        Me.CbDivision.AccessibleName = resources.GetString("CbDivision.AccessibleName")
        Me.CbDivision.Anchor = CType(resources.GetObject("CbDivision.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CbDivision.BackgroundImage = CType(resources.GetObject("CbDivision.BackgroundImage"), System.Drawing.Image)
        Me.CbDivision.Dock = CType(resources.GetObject("CbDivision.Dock"), System.Windows.Forms.DockStyle)
        Me.CbDivision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDivision.Enabled = CType(resources.GetObject("CbDivision.Enabled"), Boolean)
        Me.CbDivision.Font = CType(resources.GetObject("CbDivision.Font"), System.Drawing.Font)
        Me.CbDivision.ImeMode = CType(resources.GetObject("CbDivision.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CbDivision.IntegralHeight = CType(resources.GetObject("CbDivision.IntegralHeight"), Boolean)
        Me.CbDivision.ItemHeight = CType(resources.GetObject("CbDivision.ItemHeight"), Integer)
        Me.CbDivision.Location = CType(resources.GetObject("CbDivision.Location"), System.Drawing.Point)
        Me.CbDivision.MaxDropDownItems = CType(resources.GetObject("CbDivision.MaxDropDownItems"), Integer)
        Me.CbDivision.MaxLength = CType(resources.GetObject("CbDivision.MaxLength"), Integer)
        Me.CbDivision.Name = "CbDivision"
        Me.CbDivision.RightToLeft = CType(resources.GetObject("CbDivision.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CbDivision.Size = CType(resources.GetObject("CbDivision.Size"), System.Drawing.Size)
        Me.CbDivision.TabIndex = CType(resources.GetObject("CbDivision.TabIndex"), Integer)
        Me.CbDivision.Text = resources.GetString("CbDivision.Text")
        Me.CbDivision.Visible = CType(resources.GetObject("CbDivision.Visible"), Boolean)
        '
        'CbTeamCountry_Adm
        '
        Me.CbTeamCountry_Adm.AccessibleDescription = resources.GetString("CbTeamCountry_Adm.AccessibleDescription")
        Me.CbTeamCountry_Adm.AccessibleName = resources.GetString("CbTeamCountry_Adm.AccessibleName")
        Me.CbTeamCountry_Adm.Anchor = CType(resources.GetObject("CbTeamCountry_Adm.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CbTeamCountry_Adm.BackgroundImage = CType(resources.GetObject("CbTeamCountry_Adm.BackgroundImage"), System.Drawing.Image)
        Me.CbTeamCountry_Adm.Dock = CType(resources.GetObject("CbTeamCountry_Adm.Dock"), System.Windows.Forms.DockStyle)
        Me.CbTeamCountry_Adm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTeamCountry_Adm.Enabled = CType(resources.GetObject("CbTeamCountry_Adm.Enabled"), Boolean)
        Me.CbTeamCountry_Adm.Font = CType(resources.GetObject("CbTeamCountry_Adm.Font"), System.Drawing.Font)
        Me.CbTeamCountry_Adm.ImeMode = CType(resources.GetObject("CbTeamCountry_Adm.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CbTeamCountry_Adm.IntegralHeight = CType(resources.GetObject("CbTeamCountry_Adm.IntegralHeight"), Boolean)
        Me.CbTeamCountry_Adm.ItemHeight = CType(resources.GetObject("CbTeamCountry_Adm.ItemHeight"), Integer)
        Me.CbTeamCountry_Adm.Location = CType(resources.GetObject("CbTeamCountry_Adm.Location"), System.Drawing.Point)
        Me.CbTeamCountry_Adm.MaxDropDownItems = CType(resources.GetObject("CbTeamCountry_Adm.MaxDropDownItems"), Integer)
        Me.CbTeamCountry_Adm.MaxLength = CType(resources.GetObject("CbTeamCountry_Adm.MaxLength"), Integer)
        Me.CbTeamCountry_Adm.Name = "CbTeamCountry_Adm"
        Me.CbTeamCountry_Adm.RightToLeft = CType(resources.GetObject("CbTeamCountry_Adm.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CbTeamCountry_Adm.Size = CType(resources.GetObject("CbTeamCountry_Adm.Size"), System.Drawing.Size)
        Me.CbTeamCountry_Adm.TabIndex = CType(resources.GetObject("CbTeamCountry_Adm.TabIndex"), Integer)
        Me.CbTeamCountry_Adm.Text = resources.GetString("CbTeamCountry_Adm.Text")
        Me.CbTeamCountry_Adm.Visible = CType(resources.GetObject("CbTeamCountry_Adm.Visible"), Boolean)
        '
        'CbTeamCountry
        '
        Me.CbTeamCountry.AccessibleDescription = resources.GetString("CbTeamCountry.AccessibleDescription")
        Me.CbTeamCountry.AccessibleName = resources.GetString("CbTeamCountry.AccessibleName")
        Me.CbTeamCountry.Anchor = CType(resources.GetObject("CbTeamCountry.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CbTeamCountry.BackgroundImage = CType(resources.GetObject("CbTeamCountry.BackgroundImage"), System.Drawing.Image)
        Me.CbTeamCountry.Dock = CType(resources.GetObject("CbTeamCountry.Dock"), System.Windows.Forms.DockStyle)
        Me.CbTeamCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTeamCountry.Enabled = CType(resources.GetObject("CbTeamCountry.Enabled"), Boolean)
        Me.CbTeamCountry.Font = CType(resources.GetObject("CbTeamCountry.Font"), System.Drawing.Font)
        Me.CbTeamCountry.ImeMode = CType(resources.GetObject("CbTeamCountry.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CbTeamCountry.IntegralHeight = CType(resources.GetObject("CbTeamCountry.IntegralHeight"), Boolean)
        Me.CbTeamCountry.ItemHeight = CType(resources.GetObject("CbTeamCountry.ItemHeight"), Integer)
        Me.CbTeamCountry.Location = CType(resources.GetObject("CbTeamCountry.Location"), System.Drawing.Point)
        Me.CbTeamCountry.MaxDropDownItems = CType(resources.GetObject("CbTeamCountry.MaxDropDownItems"), Integer)
        Me.CbTeamCountry.MaxLength = CType(resources.GetObject("CbTeamCountry.MaxLength"), Integer)
        Me.CbTeamCountry.Name = "CbTeamCountry"
        Me.CbTeamCountry.RightToLeft = CType(resources.GetObject("CbTeamCountry.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CbTeamCountry.Size = CType(resources.GetObject("CbTeamCountry.Size"), System.Drawing.Size)
        Me.CbTeamCountry.TabIndex = CType(resources.GetObject("CbTeamCountry.TabIndex"), Integer)
        Me.CbTeamCountry.Text = resources.GetString("CbTeamCountry.Text")
        Me.CbTeamCountry.Visible = CType(resources.GetObject("CbTeamCountry.Visible"), Boolean)
        '
        'tbMail
        '
        Me.tbMail.AccessibleDescription = resources.GetString("tbMail.AccessibleDescription")
        Me.tbMail.AccessibleName = resources.GetString("tbMail.AccessibleName")
        Me.tbMail.Anchor = CType(resources.GetObject("tbMail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.tbMail.AutoSize = CType(resources.GetObject("tbMail.AutoSize"), Boolean)
        Me.tbMail.BackgroundImage = CType(resources.GetObject("tbMail.BackgroundImage"), System.Drawing.Image)
        Me.tbMail.Dock = CType(resources.GetObject("tbMail.Dock"), System.Windows.Forms.DockStyle)
        Me.tbMail.Enabled = CType(resources.GetObject("tbMail.Enabled"), Boolean)
        Me.tbMail.Font = CType(resources.GetObject("tbMail.Font"), System.Drawing.Font)
        Me.tbMail.ImeMode = CType(resources.GetObject("tbMail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.tbMail.Location = CType(resources.GetObject("tbMail.Location"), System.Drawing.Point)
        Me.tbMail.MaxLength = CType(resources.GetObject("tbMail.MaxLength"), Integer)
        Me.tbMail.Multiline = CType(resources.GetObject("tbMail.Multiline"), Boolean)
        Me.tbMail.Name = "tbMail"
        Me.tbMail.PasswordChar = CType(resources.GetObject("tbMail.PasswordChar"), Char)
        Me.tbMail.RightToLeft = CType(resources.GetObject("tbMail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.tbMail.ScrollBars = CType(resources.GetObject("tbMail.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.tbMail.Size = CType(resources.GetObject("tbMail.Size"), System.Drawing.Size)
        Me.tbMail.TabIndex = CType(resources.GetObject("tbMail.TabIndex"), Integer)
        Me.tbMail.Text = resources.GetString("tbMail.Text")
        Me.tbMail.TextAlign = CType(resources.GetObject("tbMail.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.tbMail.Visible = CType(resources.GetObject("tbMail.Visible"), Boolean)
        Me.tbMail.WordWrap = CType(resources.GetObject("tbMail.WordWrap"), Boolean)
        '
        'LbTradMail
        '
        Me.LbTradMail.AccessibleDescription = resources.GetString("LbTradMail.AccessibleDescription")
        Me.LbTradMail.AccessibleName = resources.GetString("LbTradMail.AccessibleName")
        Me.LbTradMail.Anchor = CType(resources.GetObject("LbTradMail.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LbTradMail.AutoSize = CType(resources.GetObject("LbTradMail.AutoSize"), Boolean)
        Me.LbTradMail.Dock = CType(resources.GetObject("LbTradMail.Dock"), System.Windows.Forms.DockStyle)
        Me.LbTradMail.Enabled = CType(resources.GetObject("LbTradMail.Enabled"), Boolean)
        Me.LbTradMail.Font = CType(resources.GetObject("LbTradMail.Font"), System.Drawing.Font)
        Me.LbTradMail.Image = CType(resources.GetObject("LbTradMail.Image"), System.Drawing.Image)
        Me.LbTradMail.ImageAlign = CType(resources.GetObject("LbTradMail.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LbTradMail.ImageIndex = CType(resources.GetObject("LbTradMail.ImageIndex"), Integer)
        Me.LbTradMail.ImeMode = CType(resources.GetObject("LbTradMail.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LbTradMail.Location = CType(resources.GetObject("LbTradMail.Location"), System.Drawing.Point)
        Me.LbTradMail.Name = "LbTradMail"
        Me.LbTradMail.RightToLeft = CType(resources.GetObject("LbTradMail.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LbTradMail.Size = CType(resources.GetObject("LbTradMail.Size"), System.Drawing.Size)
        Me.LbTradMail.TabIndex = CType(resources.GetObject("LbTradMail.TabIndex"), Integer)
        Me.LbTradMail.Text = resources.GetString("LbTradMail.Text")
        Me.LbTradMail.TextAlign = CType(resources.GetObject("LbTradMail.TextAlign"), System.Drawing.ContentAlignment)
        Me.LbTradMail.Visible = CType(resources.GetObject("LbTradMail.Visible"), Boolean)
        '
        'tbBudget
        '
        Me.tbBudget.AccessibleDescription = resources.GetString("tbBudget.AccessibleDescription")
        Me.tbBudget.AccessibleName = resources.GetString("tbBudget.AccessibleName")
        Me.tbBudget.Anchor = CType(resources.GetObject("tbBudget.Anchor"), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
