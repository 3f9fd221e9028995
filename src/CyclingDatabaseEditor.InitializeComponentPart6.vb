Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Imports Microsoft.Win32

Partial Public Class CyclingDatabaseEditor
Inherits System.Windows.Forms.Form

#Region " Code généré par le Concepteur Windows Form "

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form.
    'Elle peut être modifiée via le Concepteur Windows Form.  
    'Ne la modifiez pas via l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		 Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CyclingDatabaseEditor))
		 '
		 'tbBudget
		 '
		 Me.tbBudget.AutoSize = CType(resources.GetObject("tbBudget.AutoSize"), Boolean)
		 Me.tbBudget.BackgroundImage = CType(resources.GetObject("tbBudget.BackgroundImage"), System.Drawing.Image)
		 Me.tbBudget.Dock = CType(resources.GetObject("tbBudget.Dock"), System.Windows.Forms.DockStyle)
		 Me.tbBudget.Enabled = CType(resources.GetObject("tbBudget.Enabled"), Boolean)
		 Me.tbBudget.Font = CType(resources.GetObject("tbBudget.Font"), System.Drawing.Font)
		 Me.tbBudget.ImeMode = CType(resources.GetObject("tbBudget.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.tbBudget.Location = CType(resources.GetObject("tbBudget.Location"), System.Drawing.Point)
		 Me.tbBudget.MaxLength = CType(resources.GetObject("tbBudget.MaxLength"), Integer)
		 Me.tbBudget.Multiline = CType(resources.GetObject("tbBudget.Multiline"), Boolean)
		 Me.tbBudget.Name = "tbBudget"
		 Me.tbBudget.PasswordChar = CType(resources.GetObject("tbBudget.PasswordChar"), Char)
		 Me.tbBudget.RightToLeft = CType(resources.GetObject("tbBudget.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.tbBudget.ScrollBars = CType(resources.GetObject("tbBudget.ScrollBars"), System.Windows.Forms.ScrollBars)
		 Me.tbBudget.Size = CType(resources.GetObject("tbBudget.Size"), System.Drawing.Size)
		 Me.tbBudget.TabIndex = CType(resources.GetObject("tbBudget.TabIndex"), Integer)
		 Me.tbBudget.Text = resources.GetString("tbBudget.Text")
		 Me.tbBudget.TextAlign = CType(resources.GetObject("tbBudget.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		 Me.tbBudget.Visible = CType(resources.GetObject("tbBudget.Visible"), Boolean)
		 Me.tbBudget.WordWrap = CType(resources.GetObject("tbBudget.WordWrap"), Boolean)
		 '
		 'LbTradBudget
		 '
		 Me.LbTradBudget.AccessibleDescription = resources.GetString("LbTradBudget.AccessibleDescription")
		 Me.LbTradBudget.AccessibleName = resources.GetString("LbTradBudget.AccessibleName")
		 Me.LbTradBudget.Anchor = CType(resources.GetObject("LbTradBudget.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradBudget.AutoSize = CType(resources.GetObject("LbTradBudget.AutoSize"), Boolean)
		 Me.LbTradBudget.Dock = CType(resources.GetObject("LbTradBudget.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradBudget.Enabled = CType(resources.GetObject("LbTradBudget.Enabled"), Boolean)
		 Me.LbTradBudget.Font = CType(resources.GetObject("LbTradBudget.Font"), System.Drawing.Font)
		 Me.LbTradBudget.Image = CType(resources.GetObject("LbTradBudget.Image"), System.Drawing.Image)
		 Me.LbTradBudget.ImageAlign = CType(resources.GetObject("LbTradBudget.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradBudget.ImageIndex = CType(resources.GetObject("LbTradBudget.ImageIndex"), Integer)
		 Me.LbTradBudget.ImeMode = CType(resources.GetObject("LbTradBudget.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradBudget.Location = CType(resources.GetObject("LbTradBudget.Location"), System.Drawing.Point)
		 Me.LbTradBudget.Name = "LbTradBudget"
		 Me.LbTradBudget.RightToLeft = CType(resources.GetObject("LbTradBudget.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradBudget.Size = CType(resources.GetObject("LbTradBudget.Size"), System.Drawing.Size)
		 Me.LbTradBudget.TabIndex = CType(resources.GetObject("LbTradBudget.TabIndex"), Integer)
		 Me.LbTradBudget.Text = resources.GetString("LbTradBudget.Text")
		 Me.LbTradBudget.TextAlign = CType(resources.GetObject("LbTradBudget.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradBudget.Visible = CType(resources.GetObject("LbTradBudget.Visible"), Boolean)
		 '
		 'tbRankLastYear
		 '
		 Me.tbRankLastYear.AccessibleDescription = resources.GetString("tbRankLastYear.AccessibleDescription")
		 Me.tbRankLastYear.AccessibleName = resources.GetString("tbRankLastYear.AccessibleName")
		 Me.tbRankLastYear.Anchor = CType(resources.GetObject("tbRankLastYear.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.tbRankLastYear.AutoSize = CType(resources.GetObject("tbRankLastYear.AutoSize"), Boolean)
		 Me.tbRankLastYear.BackgroundImage = CType(resources.GetObject("tbRankLastYear.BackgroundImage"), System.Drawing.Image)
		 Me.tbRankLastYear.Dock = CType(resources.GetObject("tbRankLastYear.Dock"), System.Windows.Forms.DockStyle)
		 Me.tbRankLastYear.Enabled = CType(resources.GetObject("tbRankLastYear.Enabled"), Boolean)
		 Me.tbRankLastYear.Font = CType(resources.GetObject("tbRankLastYear.Font"), System.Drawing.Font)
		 Me.tbRankLastYear.ImeMode = CType(resources.GetObject("tbRankLastYear.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.tbRankLastYear.Location = CType(resources.GetObject("tbRankLastYear.Location"), System.Drawing.Point)
		 Me.tbRankLastYear.MaxLength = CType(resources.GetObject("tbRankLastYear.MaxLength"), Integer)
		 Me.tbRankLastYear.Multiline = CType(resources.GetObject("tbRankLastYear.Multiline"), Boolean)
		 Me.tbRankLastYear.Name = "tbRankLastYear"
		 Me.tbRankLastYear.PasswordChar = CType(resources.GetObject("tbRankLastYear.PasswordChar"), Char)
		 Me.tbRankLastYear.RightToLeft = CType(resources.GetObject("tbRankLastYear.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.tbRankLastYear.ScrollBars = CType(resources.GetObject("tbRankLastYear.ScrollBars"), System.Windows.Forms.ScrollBars)
		 Me.tbRankLastYear.Size = CType(resources.GetObject("tbRankLastYear.Size"), System.Drawing.Size)
		 Me.tbRankLastYear.TabIndex = CType(resources.GetObject("tbRankLastYear.TabIndex"), Integer)
		 Me.tbRankLastYear.Text = resources.GetString("tbRankLastYear.Text")
		 Me.tbRankLastYear.TextAlign = CType(resources.GetObject("tbRankLastYear.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		 Me.tbRankLastYear.Visible = CType(resources.GetObject("tbRankLastYear.Visible"), Boolean)
		 Me.tbRankLastYear.WordWrap = CType(resources.GetObject("tbRankLastYear.WordWrap"), Boolean)
		 '
		 'LbTradRankLastYear
		 '
		 Me.LbTradRankLastYear.AccessibleDescription = resources.GetString("LbTradRankLastYear.AccessibleDescription")
		 Me.LbTradRankLastYear.AccessibleName = resources.GetString("LbTradRankLastYear.AccessibleName")
		 Me.LbTradRankLastYear.Anchor = CType(resources.GetObject("LbTradRankLastYear.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradRankLastYear.AutoSize = CType(resources.GetObject("LbTradRankLastYear.AutoSize"), Boolean)
		 Me.LbTradRankLastYear.Dock = CType(resources.GetObject("LbTradRankLastYear.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradRankLastYear.Enabled = CType(resources.GetObject("LbTradRankLastYear.Enabled"), Boolean)
		 Me.LbTradRankLastYear.Font = CType(resources.GetObject("LbTradRankLastYear.Font"), System.Drawing.Font)
		 Me.LbTradRankLastYear.Image = CType(resources.GetObject("LbTradRankLastYear.Image"), System.Drawing.Image)
		 Me.LbTradRankLastYear.ImageAlign = CType(resources.GetObject("LbTradRankLastYear.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradRankLastYear.ImageIndex = CType(resources.GetObject("LbTradRankLastYear.ImageIndex"), Integer)
		 Me.LbTradRankLastYear.ImeMode = CType(resources.GetObject("LbTradRankLastYear.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradRankLastYear.Location = CType(resources.GetObject("LbTradRankLastYear.Location"), System.Drawing.Point)
		 Me.LbTradRankLastYear.Name = "LbTradRankLastYear"
		 Me.LbTradRankLastYear.RightToLeft = CType(resources.GetObject("LbTradRankLastYear.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradRankLastYear.Size = CType(resources.GetObject("LbTradRankLastYear.Size"), System.Drawing.Size)
		 Me.LbTradRankLastYear.TabIndex = CType(resources.GetObject("LbTradRankLastYear.TabIndex"), Integer)
		 Me.LbTradRankLastYear.Text = resources.GetString("LbTradRankLastYear.Text")
		 Me.LbTradRankLastYear.TextAlign = CType(resources.GetObject("LbTradRankLastYear.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradRankLastYear.Visible = CType(resources.GetObject("LbTradRankLastYear.Visible"), Boolean)
		 '
		 'LbTradDivision
		 '
		 Me.LbTradDivision.AccessibleDescription = resources.GetString("LbTradDivision.AccessibleDescription")
		 Me.LbTradDivision.AccessibleName = resources.GetString("LbTradDivision.AccessibleName")
		 Me.LbTradDivision.Anchor = CType(resources.GetObject("LbTradDivision.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradDivision.AutoSize = CType(resources.GetObject("LbTradDivision.AutoSize"), Boolean)
		 Me.LbTradDivision.Dock = CType(resources.GetObject("LbTradDivision.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradDivision.Enabled = CType(resources.GetObject("LbTradDivision.Enabled"), Boolean)
		 Me.LbTradDivision.Font = CType(resources.GetObject("LbTradDivision.Font"), System.Drawing.Font)
		 Me.LbTradDivision.Image = CType(resources.GetObject("LbTradDivision.Image"), System.Drawing.Image)
		 Me.LbTradDivision.ImageAlign = CType(resources.GetObject("LbTradDivision.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradDivision.ImageIndex = CType(resources.GetObject("LbTradDivision.ImageIndex"), Integer)
		 Me.LbTradDivision.ImeMode = CType(resources.GetObject("LbTradDivision.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradDivision.Location = CType(resources.GetObject("LbTradDivision.Location"), System.Drawing.Point)
		 Me.LbTradDivision.Name = "LbTradDivision"
		 Me.LbTradDivision.RightToLeft = CType(resources.GetObject("LbTradDivision.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradDivision.Size = CType(resources.GetObject("LbTradDivision.Size"), System.Drawing.Size)
		 Me.LbTradDivision.TabIndex = CType(resources.GetObject("LbTradDivision.TabIndex"), Integer)
		 Me.LbTradDivision.Text = resources.GetString("LbTradDivision.Text")
		 Me.LbTradDivision.TextAlign = CType(resources.GetObject("LbTradDivision.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradDivision.Visible = CType(resources.GetObject("LbTradDivision.Visible"), Boolean)
		 '
		 'LbTradTeamCountry_Adm
		 '
		 Me.LbTradTeamCountry_Adm.AccessibleDescription = resources.GetString("LbTradTeamCountry_Adm.AccessibleDescription")
		 Me.LbTradTeamCountry_Adm.AccessibleName = resources.GetString("LbTradTeamCountry_Adm.AccessibleName")
		 Me.LbTradTeamCountry_Adm.Anchor = CType(resources.GetObject("LbTradTeamCountry_Adm.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradTeamCountry_Adm.AutoSize = CType(resources.GetObject("LbTradTeamCountry_Adm.AutoSize"), Boolean)
		 Me.LbTradTeamCountry_Adm.Dock = CType(resources.GetObject("LbTradTeamCountry_Adm.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradTeamCountry_Adm.Enabled = CType(resources.GetObject("LbTradTeamCountry_Adm.Enabled"), Boolean)
		 Me.LbTradTeamCountry_Adm.Font = CType(resources.GetObject("LbTradTeamCountry_Adm.Font"), System.Drawing.Font)
		 Me.LbTradTeamCountry_Adm.Image = CType(resources.GetObject("LbTradTeamCountry_Adm.Image"), System.Drawing.Image)
		 Me.LbTradTeamCountry_Adm.ImageAlign = CType(resources.GetObject("LbTradTeamCountry_Adm.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradTeamCountry_Adm.ImageIndex = CType(resources.GetObject("LbTradTeamCountry_Adm.ImageIndex"), Integer)
		 Me.LbTradTeamCountry_Adm.ImeMode = CType(resources.GetObject("LbTradTeamCountry_Adm.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradTeamCountry_Adm.Location = CType(resources.GetObject("LbTradTeamCountry_Adm.Location"), System.Drawing.Point)
		 Me.LbTradTeamCountry_Adm.Name = "LbTradTeamCountry_Adm"
		 Me.LbTradTeamCountry_Adm.RightToLeft = CType(resources.GetObject("LbTradTeamCountry_Adm.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradTeamCountry_Adm.Size = CType(resources.GetObject("LbTradTeamCountry_Adm.Size"), System.Drawing.Size)
		 Me.LbTradTeamCountry_Adm.TabIndex = CType(resources.GetObject("LbTradTeamCountry_Adm.TabIndex"), Integer)
		 Me.LbTradTeamCountry_Adm.Text = resources.GetString("LbTradTeamCountry_Adm.Text")
		 Me.LbTradTeamCountry_Adm.TextAlign = CType(resources.GetObject("LbTradTeamCountry_Adm.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradTeamCountry_Adm.Visible = CType(resources.GetObject("LbTradTeamCountry_Adm.Visible"), Boolean)
		 '
		 'LbTradTeamCountry
		 '
		 Me.LbTradTeamCountry.AccessibleDescription = resources.GetString("LbTradTeamCountry.AccessibleDescription")
		 Me.LbTradTeamCountry.AccessibleName = resources.GetString("LbTradTeamCountry.AccessibleName")
		 Me.LbTradTeamCountry.Anchor = CType(resources.GetObject("LbTradTeamCountry.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradTeamCountry.AutoSize = CType(resources.GetObject("LbTradTeamCountry.AutoSize"), Boolean)
		 Me.LbTradTeamCountry.Dock = CType(resources.GetObject("LbTradTeamCountry.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradTeamCountry.Enabled = CType(resources.GetObject("LbTradTeamCountry.Enabled"), Boolean)
		 Me.LbTradTeamCountry.Font = CType(resources.GetObject("LbTradTeamCountry.Font"), System.Drawing.Font)
		 Me.LbTradTeamCountry.Image = CType(resources.GetObject("LbTradTeamCountry.Image"), System.Drawing.Image)
		 Me.LbTradTeamCountry.ImageAlign = CType(resources.GetObject("LbTradTeamCountry.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradTeamCountry.ImageIndex = CType(resources.GetObject("LbTradTeamCountry.ImageIndex"), Integer)
		 Me.LbTradTeamCountry.ImeMode = CType(resources.GetObject("LbTradTeamCountry.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradTeamCountry.Location = CType(resources.GetObject("LbTradTeamCountry.Location"), System.Drawing.Point)
		 Me.LbTradTeamCountry.Name = "LbTradTeamCountry"
		 Me.LbTradTeamCountry.RightToLeft = CType(resources.GetObject("LbTradTeamCountry.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradTeamCountry.Size = CType(resources.GetObject("LbTradTeamCountry.Size"), System.Drawing.Size)
		 Me.LbTradTeamCountry.TabIndex = CType(resources.GetObject("LbTradTeamCountry.TabIndex"), Integer)
		 Me.LbTradTeamCountry.Text = resources.GetString("LbTradTeamCountry.Text")
		 Me.LbTradTeamCountry.TextAlign = CType(resources.GetObject("LbTradTeamCountry.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradTeamCountry.Visible = CType(resources.GetObject("LbTradTeamCountry.Visible"), Boolean)
		 '
		 'tbName_Short
		 '
		 Me.tbName_Short.AccessibleDescription = resources.GetString("tbName_Short.AccessibleDescription")
		 Me.tbName_Short.AccessibleName = resources.GetString("tbName_Short.AccessibleName")
		 Me.tbName_Short.Anchor = CType(resources.GetObject("tbName_Short.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.tbName_Short.AutoSize = CType(resources.GetObject("tbName_Short.AutoSize"), Boolean)
		 Me.tbName_Short.BackgroundImage = CType(resources.GetObject("tbName_Short.BackgroundImage"), System.Drawing.Image)
		 Me.tbName_Short.Dock = CType(resources.GetObject("tbName_Short.Dock"), System.Windows.Forms.DockStyle)
		 Me.tbName_Short.Enabled = CType(resources.GetObject("tbName_Short.Enabled"), Boolean)
		 Me.tbName_Short.Font = CType(resources.GetObject("tbName_Short.Font"), System.Drawing.Font)
		 Me.tbName_Short.ImeMode = CType(resources.GetObject("tbName_Short.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.tbName_Short.Location = CType(resources.GetObject("tbName_Short.Location"), System.Drawing.Point)
		 Me.tbName_Short.MaxLength = CType(resources.GetObject("tbName_Short.MaxLength"), Integer)
		 Me.tbName_Short.Multiline = CType(resources.GetObject("tbName_Short.Multiline"), Boolean)
		 Me.tbName_Short.Name = "tbName_Short"
		 Me.tbName_Short.PasswordChar = CType(resources.GetObject("tbName_Short.PasswordChar"), Char)
		 Me.tbName_Short.RightToLeft = CType(resources.GetObject("tbName_Short.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.tbName_Short.ScrollBars = CType(resources.GetObject("tbName_Short.ScrollBars"), System.Windows.Forms.ScrollBars)
		 Me.tbName_Short.Size = CType(resources.GetObject("tbName_Short.Size"), System.Drawing.Size)
		 Me.tbName_Short.TabIndex = CType(resources.GetObject("tbName_Short.TabIndex"), Integer)
		 Me.tbName_Short.Text = resources.GetString("tbName_Short.Text")
		 Me.tbName_Short.TextAlign = CType(resources.GetObject("tbName_Short.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		 Me.tbName_Short.Visible = CType(resources.GetObject("tbName_Short.Visible"), Boolean)
		 Me.tbName_Short.WordWrap = CType(resources.GetObject("tbName_Short.WordWrap"), Boolean)
		 '
		 'LbTradName_Short
		 '
		 Me.LbTradName_Short.AccessibleDescription = resources.GetString("LbTradName_Short.AccessibleDescription")
		 Me.LbTradName_Short.AccessibleName = resources.GetString("LbTradName_Short.AccessibleName")
		 Me.LbTradName_Short.Anchor = CType(resources.GetObject("LbTradName_Short.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradName_Short.AutoSize = CType(resources.GetObject("LbTradName_Short.AutoSize"), Boolean)
		 Me.LbTradName_Short.Dock = CType(resources.GetObject("LbTradName_Short.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradName_Short.Enabled = CType(resources.GetObject("LbTradName_Short.Enabled"), Boolean)
		 Me.LbTradName_Short.Font = CType(resources.GetObject("LbTradName_Short.Font"), System.Drawing.Font)
		 Me.LbTradName_Short.Image = CType(resources.GetObject("LbTradName_Short.Image"), System.Drawing.Image)
		 Me.LbTradName_Short.ImageAlign = CType(resources.GetObject("LbTradName_Short.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradName_Short.ImageIndex = CType(resources.GetObject("LbTradName_Short.ImageIndex"), Integer)
		 Me.LbTradName_Short.ImeMode = CType(resources.GetObject("LbTradName_Short.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradName_Short.Location = CType(resources.GetObject("LbTradName_Short.Location"), System.Drawing.Point)
		 Me.LbTradName_Short.Name = "LbTradName_Short"
		 Me.LbTradName_Short.RightToLeft = CType(resources.GetObject("LbTradName_Short.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradName_Short.Size = CType(resources.GetObject("LbTradName_Short.Size"), System.Drawing.Size)
		 Me.LbTradName_Short.TabIndex = CType(resources.GetObject("LbTradName_Short.TabIndex"), Integer)
		 Me.LbTradName_Short.Text = resources.GetString("LbTradName_Short.Text")
		 Me.LbTradName_Short.TextAlign = CType(resources.GetObject("LbTradName_Short.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradName_Short.Visible = CType(resources.GetObject("LbTradName_Short.Visible"), Boolean)
		 '
		 'tbAbrev
		 '
		 Me.tbAbrev.AccessibleDescription = resources.GetString("tbAbrev.AccessibleDescription")
		 Me.tbAbrev.AccessibleName = resources.GetString("tbAbrev.AccessibleName")
		 Me.tbAbrev.Anchor = CType(resources.GetObject("tbAbrev.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.tbAbrev.AutoSize = CType(resources.GetObject("tbAbrev.AutoSize"), Boolean)
		 Me.tbAbrev.BackgroundImage = CType(resources.GetObject("tbAbrev.BackgroundImage"), System.Drawing.Image)
		 Me.tbAbrev.Dock = CType(resources.GetObject("tbAbrev.Dock"), System.Windows.Forms.DockStyle)
		 Me.tbAbrev.Enabled = CType(resources.GetObject("tbAbrev.Enabled"), Boolean)
		 Me.tbAbrev.Font = CType(resources.GetObject("tbAbrev.Font"), System.Drawing.Font)
		 Me.tbAbrev.ImeMode = CType(resources.GetObject("tbAbrev.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.tbAbrev.Location = CType(resources.GetObject("tbAbrev.Location"), System.Drawing.Point)
		 Me.tbAbrev.MaxLength = CType(resources.GetObject("tbAbrev.MaxLength"), Integer)
		 Me.tbAbrev.Multiline = CType(resources.GetObject("tbAbrev.Multiline"), Boolean)
		 Me.tbAbrev.Name = "tbAbrev"
		 Me.tbAbrev.PasswordChar = CType(resources.GetObject("tbAbrev.PasswordChar"), Char)
		 Me.tbAbrev.RightToLeft = CType(resources.GetObject("tbAbrev.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.tbAbrev.ScrollBars = CType(resources.GetObject("tbAbrev.ScrollBars"), System.Windows.Forms.ScrollBars)
		 Me.tbAbrev.Size = CType(resources.GetObject("tbAbrev.Size"), System.Drawing.Size)
		 Me.tbAbrev.TabIndex = CType(resources.GetObject("tbAbrev.TabIndex"), Integer)
		 Me.tbAbrev.Text = resources.GetString("tbAbrev.Text")
		 Me.tbAbrev.TextAlign = CType(resources.GetObject("tbAbrev.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		 Me.tbAbrev.Visible = CType(resources.GetObject("tbAbrev.Visible"), Boolean)
		 Me.tbAbrev.WordWrap = CType(resources.GetObject("tbAbrev.WordWrap"), Boolean)
		 '
		 'LbTradAbrev
		 '
		 Me.LbTradAbrev.AccessibleDescription = resources.GetString("LbTradAbrev.AccessibleDescription")
		 Me.LbTradAbrev.AccessibleName = resources.GetString("LbTradAbrev.AccessibleName")
		 Me.LbTradAbrev.Anchor = CType(resources.GetObject("LbTradAbrev.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradAbrev.AutoSize = CType(resources.GetObject("LbTradAbrev.AutoSize"), Boolean)
		 Me.LbTradAbrev.Dock = CType(resources.GetObject("LbTradAbrev.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradAbrev.Enabled = CType(resources.GetObject("LbTradAbrev.Enabled"), Boolean)
		 Me.LbTradAbrev.Font = CType(resources.GetObject("LbTradAbrev.Font"), System.Drawing.Font)
		 Me.LbTradAbrev.Image = CType(resources.GetObject("LbTradAbrev.Image"), System.Drawing.Image)
		 Me.LbTradAbrev.ImageAlign = CType(resources.GetObject("LbTradAbrev.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradAbrev.ImageIndex = CType(resources.GetObject("LbTradAbrev.ImageIndex"), Integer)
		 Me.LbTradAbrev.ImeMode = CType(resources.GetObject("LbTradAbrev.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradAbrev.Location = CType(resources.GetObject("LbTradAbrev.Location"), System.Drawing.Point)
		 Me.LbTradAbrev.Name = "LbTradAbrev"
		 Me.LbTradAbrev.RightToLeft = CType(resources.GetObject("LbTradAbrev.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradAbrev.Size = CType(resources.GetObject("LbTradAbrev.Size"), System.Drawing.Size)
		 Me.LbTradAbrev.TabIndex = CType(resources.GetObject("LbTradAbrev.TabIndex"), Integer)
		 Me.LbTradAbrev.Text = resources.GetString("LbTradAbrev.Text")
		 Me.LbTradAbrev.TextAlign = CType(resources.GetObject("LbTradAbrev.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradAbrev.Visible = CType(resources.GetObject("LbTradAbrev.Visible"), Boolean)
		 '
		 'tbTeamName
		 '
		 Me.tbTeamName.AccessibleDescription = resources.GetString("tbTeamName.AccessibleDescription")
		 Me.tbTeamName.AccessibleName = resources.GetString("tbTeamName.AccessibleName")
		 Me.tbTeamName.Anchor = CType(resources.GetObject("tbTeamName.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.tbTeamName.AutoSize = CType(resources.GetObject("tbTeamName.AutoSize"), Boolean)
		 Me.tbTeamName.BackgroundImage = CType(resources.GetObject("tbTeamName.BackgroundImage"), System.Drawing.Image)
		 Me.tbTeamName.Dock = CType(resources.GetObject("tbTeamName.Dock"), System.Windows.Forms.DockStyle)
		 Me.tbTeamName.Enabled = CType(resources.GetObject("tbTeamName.Enabled"), Boolean)
		 Me.tbTeamName.Font = CType(resources.GetObject("tbTeamName.Font"), System.Drawing.Font)
		 Me.tbTeamName.ImeMode = CType(resources.GetObject("tbTeamName.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.tbTeamName.Location = CType(resources.GetObject("tbTeamName.Location"), System.Drawing.Point)
		 Me.tbTeamName.MaxLength = CType(resources.GetObject("tbTeamName.MaxLength"), Integer)
		 Me.tbTeamName.Multiline = CType(resources.GetObject("tbTeamName.Multiline"), Boolean)
		 Me.tbTeamName.Name = "tbTeamName"
		 Me.tbTeamName.PasswordChar = CType(resources.GetObject("tbTeamName.PasswordChar"), Char)
		 Me.tbTeamName.RightToLeft = CType(resources.GetObject("tbTeamName.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.tbTeamName.ScrollBars = CType(resources.GetObject("tbTeamName.ScrollBars"), System.Windows.Forms.ScrollBars)
		 Me.tbTeamName.Size = CType(resources.GetObject("tbTeamName.Size"), System.Drawing.Size)
		 Me.tbTeamName.TabIndex = CType(resources.GetObject("tbTeamName.TabIndex"), Integer)
		 Me.tbTeamName.Text = resources.GetString("tbTeamName.Text")
		 Me.tbTeamName.TextAlign = CType(resources.GetObject("tbTeamName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		 Me.tbTeamName.Visible = CType(resources.GetObject("tbTeamName.Visible"), Boolean)
		 Me.tbTeamName.WordWrap = CType(resources.GetObject("tbTeamName.WordWrap"), Boolean)
		 '
		 'LbTradTeamName
		 '
		 Me.LbTradTeamName.AccessibleDescription = resources.GetString("LbTradTeamName.AccessibleDescription")
		 Me.LbTradTeamName.AccessibleName = resources.GetString("LbTradTeamName.AccessibleName")
		 Me.LbTradTeamName.Anchor = CType(resources.GetObject("LbTradTeamName.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.LbTradTeamName.AutoSize = CType(resources.GetObject("LbTradTeamName.AutoSize"), Boolean)
		 Me.LbTradTeamName.Dock = CType(resources.GetObject("LbTradTeamName.Dock"), System.Windows.Forms.DockStyle)
		 Me.LbTradTeamName.Enabled = CType(resources.GetObject("LbTradTeamName.Enabled"), Boolean)
		 Me.LbTradTeamName.Font = CType(resources.GetObject("LbTradTeamName.Font"), System.Drawing.Font)
		 Me.LbTradTeamName.Image = CType(resources.GetObject("LbTradTeamName.Image"), System.Drawing.Image)
		 Me.LbTradTeamName.ImageAlign = CType(resources.GetObject("LbTradTeamName.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradTeamName.ImageIndex = CType(resources.GetObject("LbTradTeamName.ImageIndex"), Integer)
		 Me.LbTradTeamName.ImeMode = CType(resources.GetObject("LbTradTeamName.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.LbTradTeamName.Location = CType(resources.GetObject("LbTradTeamName.Location"), System.Drawing.Point)
		 Me.LbTradTeamName.Name = "LbTradTeamName"
		 Me.LbTradTeamName.RightToLeft = CType(resources.GetObject("LbTradTeamName.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.LbTradTeamName.Size = CType(resources.GetObject("LbTradTeamName.Size"), System.Drawing.Size)
		 Me.LbTradTeamName.TabIndex = CType(resources.GetObject("LbTradTeamName.TabIndex"), Integer)
		 Me.LbTradTeamName.Text = resources.GetString("LbTradTeamName.Text")
		 Me.LbTradTeamName.TextAlign = CType(resources.GetObject("LbTradTeamName.TextAlign"), System.Drawing.ContentAlignment)
		 Me.LbTradTeamName.Visible = CType(resources.GetObject("LbTradTeamName.Visible"), Boolean)
		 '
		 'lbTradBranche
		 '
		 Me.lbTradBranche.AccessibleDescription = resources.GetString("lbTradBranche.AccessibleDescription")
		 Me.lbTradBranche.AccessibleName = resources.GetString("lbTradBranche.AccessibleName")
		 Me.lbTradBranche.Anchor = CType(resources.GetObject("lbTradBranche.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.lbTradBranche.AutoSize = CType(resources.GetObject("lbTradBranche.AutoSize"), Boolean)
		 Me.lbTradBranche.Dock = CType(resources.GetObject("lbTradBranche.Dock"), System.Windows.Forms.DockStyle)
		 Me.lbTradBranche.Enabled = CType(resources.GetObject("lbTradBranche.Enabled"), Boolean)
		 Me.lbTradBranche.Font = CType(resources.GetObject("lbTradBranche.Font"), System.Drawing.Font)
		 Me.lbTradBranche.Image = CType(resources.GetObject("lbTradBranche.Image"), System.Drawing.Image)
		 Me.lbTradBranche.ImageAlign = CType(resources.GetObject("lbTradBranche.ImageAlign"), System.Drawing.ContentAlignment)
		 Me.lbTradBranche.ImageIndex = CType(resources.GetObject("lbTradBranche.ImageIndex"), Integer)
		 Me.lbTradBranche.ImeMode = CType(resources.GetObject("lbTradBranche.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.lbTradBranche.Location = CType(resources.GetObject("lbTradBranche.Location"), System.Drawing.Point)
		 Me.lbTradBranche.Name = "lbTradBranche"
		 Me.lbTradBranche.RightToLeft = CType(resources.GetObject("lbTradBranche.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.lbTradBranche.Size = CType(resources.GetObject("lbTradBranche.Size"), System.Drawing.Size)
		 Me.lbTradBranche.TabIndex = CType(resources.GetObject("lbTradBranche.TabIndex"), Integer)
		 Me.lbTradBranche.Text = resources.GetString("lbTradBranche.Text")
		 Me.lbTradBranche.TextAlign = CType(resources.GetObject("lbTradBranche.TextAlign"), System.Drawing.ContentAlignment)
		 Me.lbTradBranche.Visible = CType(resources.GetObject("lbTradBranche.Visible"), Boolean)
		 '
		 'pSponsor
		 '
		 Me.pSponsor.AccessibleDescription = resources.GetString("pSponsor.AccessibleDescription")
		 Me.pSponsor.AccessibleName = resources.GetString("pSponsor.AccessibleName")
		 Me.pSponsor.Anchor = CType(resources.GetObject("pSponsor.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.pSponsor.AutoScroll = CType(resources.GetObject("pSponsor.AutoScroll"), Boolean)
		 Me.pSponsor.AutoScrollMargin = CType(resources.GetObject("pSponsor.AutoScrollMargin"), System.Drawing.Size)
		 Me.pSponsor.AutoScrollMinSize = CType(resources.GetObject("pSponsor.AutoScrollMinSize"), System.Drawing.Size)
		 Me.pSponsor.BackgroundImage = CType(resources.GetObject("pSponsor.BackgroundImage"), System.Drawing.Image)
		 Me.pSponsor.Controls.Add(Me.gbSponsor)
		 Me.pSponsor.Dock = CType(resources.GetObject("pSponsor.Dock"), System.Windows.Forms.DockStyle)
		 Me.pSponsor.Enabled = CType(resources.GetObject("pSponsor.Enabled"), Boolean)
		 Me.pSponsor.Font = CType(resources.GetObject("pSponsor.Font"), System.Drawing.Font)
		 Me.pSponsor.ImeMode = CType(resources.GetObject("pSponsor.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.pSponsor.Location = CType(resources.GetObject("pSponsor.Location"), System.Drawing.Point)
		 Me.pSponsor.Name = "pSponsor"
		 Me.pSponsor.RightToLeft = CType(resources.GetObject("pSponsor.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.pSponsor.Size = CType(resources.GetObject("pSponsor.Size"), System.Drawing.Size)
		 Me.pSponsor.TabIndex = CType(resources.GetObject("pSponsor.TabIndex"), Integer)
		 Me.pSponsor.Text = resources.GetString("pSponsor.Text")
		 Me.pSponsor.Visible = CType(resources.GetObject("pSponsor.Visible"), Boolean)
		 '
		 'gbSponsor
		 '
		 Me.gbSponsor.AccessibleDescription = resources.GetString("gbSponsor.AccessibleDescription")
		 Me.gbSponsor.AccessibleName = resources.GetString("gbSponsor.AccessibleName")
		 Me.gbSponsor.Anchor = CType(resources.GetObject("gbSponsor.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.gbSponsor.BackgroundImage = CType(resources.GetObject("gbSponsor.BackgroundImage"), System.Drawing.Image)
		 Me.gbSponsor.Controls.Add(Me.CbBranche)
		 Me.gbSponsor.Controls.Add(Me.CbSponsorBudget)
		 Me.gbSponsor.Controls.Add(Me.CbSponsorOtherCountry2)
		 Me.gbSponsor.Controls.Add(Me.CbSponsorOtherCountry1)
		 Me.gbSponsor.Controls.Add(Me.CbSponsorCountry)
		 Me.gbSponsor.Controls.Add(Me.LbTradSponsorBudbet)
		 Me.gbSponsor.Controls.Add(Me.LbtradAutrePays2)
		 Me.gbSponsor.Controls.Add(Me.lbTradAutrePays1)
		 Me.gbSponsor.Controls.Add(Me.lbTradPays)
		 Me.gbSponsor.Controls.Add(Me.TbSponsorName)
		 Me.gbSponsor.Controls.Add(Me.lbTradName)
		 Me.gbSponsor.Controls.Add(Me.lbTradBranche)
		 Me.gbSponsor.Dock = CType(resources.GetObject("gbSponsor.Dock"), System.Windows.Forms.DockStyle)
		 Me.gbSponsor.Enabled = CType(resources.GetObject("gbSponsor.Enabled"), Boolean)
		 Me.gbSponsor.Font = CType(resources.GetObject("gbSponsor.Font"), System.Drawing.Font)
		 Me.gbSponsor.ImeMode = CType(resources.GetObject("gbSponsor.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.gbSponsor.Location = CType(resources.GetObject("gbSponsor.Location"), System.Drawing.Point)
		 Me.gbSponsor.Name = "gbSponsor"
		 Me.gbSponsor.RightToLeft = CType(resources.GetObject("gbSponsor.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.gbSponsor.Size = CType(resources.GetObject("gbSponsor.Size"), System.Drawing.Size)
		 Me.gbSponsor.TabIndex = CType(resources.GetObject("gbSponsor.TabIndex"), Integer)
		 Me.gbSponsor.TabStop = False
		 Me.gbSponsor.Text = resources.GetString("gbSponsor.Text")
		 Me.gbSponsor.Visible = CType(resources.GetObject("gbSponsor.Visible"), Boolean)
		 '
		 'CbBranche
		 '
		 Me.CbBranche.AccessibleDescription = resources.GetString("CbBranche.AccessibleDescription")
		 Me.CbBranche.AccessibleName = resources.GetString("CbBranche.AccessibleName")
		 Me.CbBranche.Anchor = CType(resources.GetObject("CbBranche.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.CbBranche.BackgroundImage = CType(resources.GetObject("CbBranche.BackgroundImage"), System.Drawing.Image)
		 Me.CbBranche.Dock = CType(resources.GetObject("CbBranche.Dock"), System.Windows.Forms.DockStyle)
		 Me.CbBranche.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		 Me.CbBranche.Enabled = CType(resources.GetObject("CbBranche.Enabled"), Boolean)
		 Me.CbBranche.Font = CType(resources.GetObject("CbBranche.Font"), System.Drawing.Font)
		 Me.CbBranche.ImeMode = CType(resources.GetObject("CbBranche.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.CbBranche.IntegralHeight = CType(resources.GetObject("CbBranche.IntegralHeight"), Boolean)
		 Me.CbBranche.ItemHeight = CType(resources.GetObject("CbBranche.ItemHeight"), Integer)
		 Me.CbBranche.Location = CType(resources.GetObject("CbBranche.Location"), System.Drawing.Point)
		 Me.CbBranche.MaxDropDownItems = CType(resources.GetObject("CbBranche.MaxDropDownItems"), Integer)
		 Me.CbBranche.MaxLength = CType(resources.GetObject("CbBranche.MaxLength"), Integer)
		 Me.CbBranche.Name = "CbBranche"
		 Me.CbBranche.RightToLeft = CType(resources.GetObject("CbBranche.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.CbBranche.Size = CType(resources.GetObject("CbBranche.Size"), System.Drawing.Size)
		 Me.CbBranche.TabIndex = CType(resources.GetObject("CbBranche.TabIndex"), Integer)
		 Me.CbBranche.Text = resources.GetString("CbBranche.Text")
		 Me.CbBranche.Visible = CType(resources.GetObject("CbBranche.Visible"), Boolean)
		 '
		 'CbSponsorBudget
		 '
		 Me.CbSponsorBudget.AccessibleDescription = resources.GetString("CbSponsorBudget.AccessibleDescription")
		 Me.CbSponsorBudget.AccessibleName = resources.GetString("CbSponsorBudget.AccessibleName")
		 Me.CbSponsorBudget.Anchor = CType(resources.GetObject("CbSponsorBudget.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.CbSponsorBudget.BackgroundImage = CType(resources.GetObject("CbSponsorBudget.BackgroundImage"), System.Drawing.Image)
		 Me.CbSponsorBudget.Dock = CType(resources.GetObject("CbSponsorBudget.Dock"), System.Windows.Forms.DockStyle)
		 Me.CbSponsorBudget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		 Me.CbSponsorBudget.Enabled = CType(resources.GetObject("CbSponsorBudget.Enabled"), Boolean)
		 Me.CbSponsorBudget.Font = CType(resources.GetObject("CbSponsorBudget.Font"), System.Drawing.Font)
		 Me.CbSponsorBudget.ImeMode = CType(resources.GetObject("CbSponsorBudget.ImeMode"), System.Windows.Forms.ImeMode)
		 Me.CbSponsorBudget.IntegralHeight = CType(resources.GetObject("CbSponsorBudget.IntegralHeight"), Boolean)
		 Me.CbSponsorBudget.ItemHeight = CType(resources.GetObject("CbSponsorBudget.ItemHeight"), Integer)
		 Me.CbSponsorBudget.Location = CType(resources.GetObject("CbSponsorBudget.Location"), System.Drawing.Point)
		 Me.CbSponsorBudget.MaxDropDownItems = CType(resources.GetObject("CbSponsorBudget.MaxDropDownItems"), Integer)
		 Me.CbSponsorBudget.MaxLength = CType(resources.GetObject("CbSponsorBudget.MaxLength"), Integer)
		 Me.CbSponsorBudget.Name = "CbSponsorBudget"
		 Me.CbSponsorBudget.RightToLeft = CType(resources.GetObject("CbSponsorBudget.RightToLeft"), System.Windows.Forms.RightToLeft)
		 Me.CbSponsorBudget.Size = CType(resources.GetObject("CbSponsorBudget.Size"), System.Drawing.Size)
		 Me.CbSponsorBudget.TabIndex = CType(resources.GetObject("CbSponsorBudget.TabIndex"), Integer)
		 Me.CbSponsorBudget.Text = resources.GetString("CbSponsorBudget.Text")
		 Me.CbSponsorBudget.Visible = CType(resources.GetObject("CbSponsorBudget.Visible"), Boolean)
		 '
		 'CbSponsorOtherCountry2
		 '
		 Me.CbSponsorOtherCountry2.AccessibleDescription = resources.GetString("CbSponsorOtherCountry2.AccessibleDescription")
		 Me.CbSponsorOtherCountry2.AccessibleName = resources.GetString("CbSponsorOtherCountry2.AccessibleName")
		 Me.CbSponsorOtherCountry2.Anchor = CType(resources.GetObject("CbSponsorOtherCountry2.Anchor"), System.Windows.Forms.AnchorStyles)
		 Me.CbSponsorOtherCountry2.BackgroundImage = CType(resources.GetObject("CbSponsorOtherCountry2.BackgroundImage"), System.Drawing.Image)
		 Me.CbSponsorOtherCountry2.Dock = CType(resources.GetObject("CbSponsorOtherCountry2.Dock"), System.Windows.Forms.DockStyle)
		 Me.CbSponsorOtherCountry2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		 Me.CbSponsorOtherCountry2.Enabled = CType(resources.GetObject("CbSponsorOtherCountry2.Enabled"), Boolean)
		 Me.CbSponsorOtherCountry2.Font = CType(resources.GetObject("CbSponsorOtherCountry2.Font"), System.Drawing.Font)

	End Sub

#End Region

End Class
