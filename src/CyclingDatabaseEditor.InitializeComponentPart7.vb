Option Strict Off
Option Explicit On 

Partial Public Class CyclingDatabaseEditor
	Inherits System.Windows.Forms.Form
#Region " Code généré par le Concepteur Windows Form "
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CyclingDatabaseEditor))
		'
		'CbSponsorOtherCountry2
		'
		Me.CbSponsorOtherCountry2.ImeMode = CType(resources.GetObject("CbSponsorOtherCountry2.ImeMode"), System.Windows.Forms.ImeMode)
		Me.CbSponsorOtherCountry2.IntegralHeight = CType(resources.GetObject("CbSponsorOtherCountry2.IntegralHeight"), Boolean)
		Me.CbSponsorOtherCountry2.ItemHeight = CType(resources.GetObject("CbSponsorOtherCountry2.ItemHeight"), Integer)
		Me.CbSponsorOtherCountry2.Location = CType(resources.GetObject("CbSponsorOtherCountry2.Location"), System.Drawing.Point)
		Me.CbSponsorOtherCountry2.MaxDropDownItems = CType(resources.GetObject("CbSponsorOtherCountry2.MaxDropDownItems"), Integer)
		Me.CbSponsorOtherCountry2.MaxLength = CType(resources.GetObject("CbSponsorOtherCountry2.MaxLength"), Integer)
		Me.CbSponsorOtherCountry2.Name = "CbSponsorOtherCountry2"
		Me.CbSponsorOtherCountry2.RightToLeft = CType(resources.GetObject("CbSponsorOtherCountry2.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.CbSponsorOtherCountry2.Size = CType(resources.GetObject("CbSponsorOtherCountry2.Size"), System.Drawing.Size)
		Me.CbSponsorOtherCountry2.TabIndex = CType(resources.GetObject("CbSponsorOtherCountry2.TabIndex"), Integer)
		Me.CbSponsorOtherCountry2.Text = resources.GetString("CbSponsorOtherCountry2.Text")
		Me.CbSponsorOtherCountry2.Visible = CType(resources.GetObject("CbSponsorOtherCountry2.Visible"), Boolean)
		'
		'CbSponsorOtherCountry1
		'
		Me.CbSponsorOtherCountry1.AccessibleDescription = resources.GetString("CbSponsorOtherCountry1.AccessibleDescription")
		Me.CbSponsorOtherCountry1.AccessibleName = resources.GetString("CbSponsorOtherCountry1.AccessibleName")
		Me.CbSponsorOtherCountry1.Anchor = CType(resources.GetObject("CbSponsorOtherCountry1.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.CbSponsorOtherCountry1.BackgroundImage = CType(resources.GetObject("CbSponsorOtherCountry1.BackgroundImage"), System.Drawing.Image)
		Me.CbSponsorOtherCountry1.Dock = CType(resources.GetObject("CbSponsorOtherCountry1.Dock"), System.Windows.Forms.DockStyle)
		Me.CbSponsorOtherCountry1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CbSponsorOtherCountry1.Enabled = CType(resources.GetObject("CbSponsorOtherCountry1.Enabled"), Boolean)
		Me.CbSponsorOtherCountry1.Font = CType(resources.GetObject("CbSponsorOtherCountry1.Font"), System.Drawing.Font)
		Me.CbSponsorOtherCountry1.ImeMode = CType(resources.GetObject("CbSponsorOtherCountry1.ImeMode"), System.Windows.Forms.ImeMode)
		Me.CbSponsorOtherCountry1.IntegralHeight = CType(resources.GetObject("CbSponsorOtherCountry1.IntegralHeight"), Boolean)
		Me.CbSponsorOtherCountry1.ItemHeight = CType(resources.GetObject("CbSponsorOtherCountry1.ItemHeight"), Integer)
		Me.CbSponsorOtherCountry1.Location = CType(resources.GetObject("CbSponsorOtherCountry1.Location"), System.Drawing.Point)
		Me.CbSponsorOtherCountry1.MaxDropDownItems = CType(resources.GetObject("CbSponsorOtherCountry1.MaxDropDownItems"), Integer)
		Me.CbSponsorOtherCountry1.MaxLength = CType(resources.GetObject("CbSponsorOtherCountry1.MaxLength"), Integer)
		Me.CbSponsorOtherCountry1.Name = "CbSponsorOtherCountry1"
		Me.CbSponsorOtherCountry1.RightToLeft = CType(resources.GetObject("CbSponsorOtherCountry1.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.CbSponsorOtherCountry1.Size = CType(resources.GetObject("CbSponsorOtherCountry1.Size"), System.Drawing.Size)
		Me.CbSponsorOtherCountry1.TabIndex = CType(resources.GetObject("CbSponsorOtherCountry1.TabIndex"), Integer)
		Me.CbSponsorOtherCountry1.Text = resources.GetString("CbSponsorOtherCountry1.Text")
		Me.CbSponsorOtherCountry1.Visible = CType(resources.GetObject("CbSponsorOtherCountry1.Visible"), Boolean)
		'
		'CbSponsorCountry
		'
		Me.CbSponsorCountry.AccessibleDescription = resources.GetString("CbSponsorCountry.AccessibleDescription")
		Me.CbSponsorCountry.AccessibleName = resources.GetString("CbSponsorCountry.AccessibleName")
		Me.CbSponsorCountry.Anchor = CType(resources.GetObject("CbSponsorCountry.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.CbSponsorCountry.BackgroundImage = CType(resources.GetObject("CbSponsorCountry.BackgroundImage"), System.Drawing.Image)
		Me.CbSponsorCountry.Dock = CType(resources.GetObject("CbSponsorCountry.Dock"), System.Windows.Forms.DockStyle)
		Me.CbSponsorCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CbSponsorCountry.Enabled = CType(resources.GetObject("CbSponsorCountry.Enabled"), Boolean)
		Me.CbSponsorCountry.Font = CType(resources.GetObject("CbSponsorCountry.Font"), System.Drawing.Font)
		Me.CbSponsorCountry.ImeMode = CType(resources.GetObject("CbSponsorCountry.ImeMode"), System.Windows.Forms.ImeMode)
		Me.CbSponsorCountry.IntegralHeight = CType(resources.GetObject("CbSponsorCountry.IntegralHeight"), Boolean)
		Me.CbSponsorCountry.ItemHeight = CType(resources.GetObject("CbSponsorCountry.ItemHeight"), Integer)
		Me.CbSponsorCountry.Location = CType(resources.GetObject("CbSponsorCountry.Location"), System.Drawing.Point)
		Me.CbSponsorCountry.MaxDropDownItems = CType(resources.GetObject("CbSponsorCountry.MaxDropDownItems"), Integer)
		Me.CbSponsorCountry.MaxLength = CType(resources.GetObject("CbSponsorCountry.MaxLength"), Integer)
		Me.CbSponsorCountry.Name = "CbSponsorCountry"
		Me.CbSponsorCountry.RightToLeft = CType(resources.GetObject("CbSponsorCountry.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.CbSponsorCountry.Size = CType(resources.GetObject("CbSponsorCountry.Size"), System.Drawing.Size)
		Me.CbSponsorCountry.TabIndex = CType(resources.GetObject("CbSponsorCountry.TabIndex"), Integer)
		Me.CbSponsorCountry.Text = resources.GetString("CbSponsorCountry.Text")
		Me.CbSponsorCountry.Visible = CType(resources.GetObject("CbSponsorCountry.Visible"), Boolean)
		'
		'LbTradSponsorBudbet
		'
		Me.LbTradSponsorBudbet.AccessibleDescription = resources.GetString("LbTradSponsorBudbet.AccessibleDescription")
		Me.LbTradSponsorBudbet.AccessibleName = resources.GetString("LbTradSponsorBudbet.AccessibleName")
		Me.LbTradSponsorBudbet.Anchor = CType(resources.GetObject("LbTradSponsorBudbet.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LbTradSponsorBudbet.AutoSize = CType(resources.GetObject("LbTradSponsorBudbet.AutoSize"), Boolean)
		Me.LbTradSponsorBudbet.Dock = CType(resources.GetObject("LbTradSponsorBudbet.Dock"), System.Windows.Forms.DockStyle)
		Me.LbTradSponsorBudbet.Enabled = CType(resources.GetObject("LbTradSponsorBudbet.Enabled"), Boolean)
		Me.LbTradSponsorBudbet.Font = CType(resources.GetObject("LbTradSponsorBudbet.Font"), System.Drawing.Font)
		Me.LbTradSponsorBudbet.Image = CType(resources.GetObject("LbTradSponsorBudbet.Image"), System.Drawing.Image)
		Me.LbTradSponsorBudbet.ImageAlign = CType(resources.GetObject("LbTradSponsorBudbet.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LbTradSponsorBudbet.ImageIndex = CType(resources.GetObject("LbTradSponsorBudbet.ImageIndex"), Integer)
		Me.LbTradSponsorBudbet.ImeMode = CType(resources.GetObject("LbTradSponsorBudbet.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LbTradSponsorBudbet.Location = CType(resources.GetObject("LbTradSponsorBudbet.Location"), System.Drawing.Point)
		Me.LbTradSponsorBudbet.Name = "LbTradSponsorBudbet"
		Me.LbTradSponsorBudbet.RightToLeft = CType(resources.GetObject("LbTradSponsorBudbet.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LbTradSponsorBudbet.Size = CType(resources.GetObject("LbTradSponsorBudbet.Size"), System.Drawing.Size)
		Me.LbTradSponsorBudbet.TabIndex = CType(resources.GetObject("LbTradSponsorBudbet.TabIndex"), Integer)
		Me.LbTradSponsorBudbet.Text = resources.GetString("LbTradSponsorBudbet.Text")
		Me.LbTradSponsorBudbet.TextAlign = CType(resources.GetObject("LbTradSponsorBudbet.TextAlign"), System.Drawing.ContentAlignment)
		Me.LbTradSponsorBudbet.Visible = CType(resources.GetObject("LbTradSponsorBudbet.Visible"), Boolean)
		'
		'LbtradAutrePays2
		'
		Me.LbtradAutrePays2.AccessibleDescription = resources.GetString("LbtradAutrePays2.AccessibleDescription")
		Me.LbtradAutrePays2.AccessibleName = resources.GetString("LbtradAutrePays2.AccessibleName")
		Me.LbtradAutrePays2.Anchor = CType(resources.GetObject("LbtradAutrePays2.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.LbtradAutrePays2.AutoSize = CType(resources.GetObject("LbtradAutrePays2.AutoSize"), Boolean)
		Me.LbtradAutrePays2.Dock = CType(resources.GetObject("LbtradAutrePays2.Dock"), System.Windows.Forms.DockStyle)
		Me.LbtradAutrePays2.Enabled = CType(resources.GetObject("LbtradAutrePays2.Enabled"), Boolean)
		Me.LbtradAutrePays2.Font = CType(resources.GetObject("LbtradAutrePays2.Font"), System.Drawing.Font)
		Me.LbtradAutrePays2.Image = CType(resources.GetObject("LbtradAutrePays2.Image"), System.Drawing.Image)
		Me.LbtradAutrePays2.ImageAlign = CType(resources.GetObject("LbtradAutrePays2.ImageAlign"), System.Drawing.ContentAlignment)
		Me.LbtradAutrePays2.ImageIndex = CType(resources.GetObject("LbtradAutrePays2.ImageIndex"), Integer)
		Me.LbtradAutrePays2.ImeMode = CType(resources.GetObject("LbtradAutrePays2.ImeMode"), System.Windows.Forms.ImeMode)
		Me.LbtradAutrePays2.Location = CType(resources.GetObject("LbtradAutrePays2.Location"), System.Drawing.Point)
		Me.LbtradAutrePays2.Name = "LbtradAutrePays2"
		Me.LbtradAutrePays2.RightToLeft = CType(resources.GetObject("LbtradAutrePays2.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.LbtradAutrePays2.Size = CType(resources.GetObject("LbtradAutrePays2.Size"), System.Drawing.Size)
		Me.LbtradAutrePays2.TabIndex = CType(resources.GetObject("LbtradAutrePays2.TabIndex"), Integer)
		Me.LbtradAutrePays2.Text = resources.GetString("LbtradAutrePays2.Text")
		Me.LbtradAutrePays2.TextAlign = CType(resources.GetObject("LbtradAutrePays2.TextAlign"), System.Drawing.ContentAlignment)
		Me.LbtradAutrePays2.Visible = CType(resources.GetObject("LbtradAutrePays2.Visible"), Boolean)
		'
		'lbTradAutrePays1
		'
		Me.lbTradAutrePays1.AccessibleDescription = resources.GetString("lbTradAutrePays1.AccessibleDescription")
		Me.lbTradAutrePays1.AccessibleName = resources.GetString("lbTradAutrePays1.AccessibleName")
		Me.lbTradAutrePays1.Anchor = CType(resources.GetObject("lbTradAutrePays1.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.lbTradAutrePays1.AutoSize = CType(resources.GetObject("lbTradAutrePays1.AutoSize"), Boolean)
		Me.lbTradAutrePays1.Dock = CType(resources.GetObject("lbTradAutrePays1.Dock"), System.Windows.Forms.DockStyle)
		Me.lbTradAutrePays1.Enabled = CType(resources.GetObject("lbTradAutrePays1.Enabled"), Boolean)
		Me.lbTradAutrePays1.Font = CType(resources.GetObject("lbTradAutrePays1.Font"), System.Drawing.Font)
		Me.lbTradAutrePays1.Image = CType(resources.GetObject("lbTradAutrePays1.Image"), System.Drawing.Image)
		Me.lbTradAutrePays1.ImageAlign = CType(resources.GetObject("lbTradAutrePays1.ImageAlign"), System.Drawing.ContentAlignment)
		Me.lbTradAutrePays1.ImageIndex = CType(resources.GetObject("lbTradAutrePays1.ImageIndex"), Integer)
		Me.lbTradAutrePays1.ImeMode = CType(resources.GetObject("lbTradAutrePays1.ImeMode"), System.Windows.Forms.ImeMode)
		Me.lbTradAutrePays1.Location = CType(resources.GetObject("lbTradAutrePays1.Location"), System.Drawing.Point)
		Me.lbTradAutrePays1.Name = "lbTradAutrePays1"
		Me.lbTradAutrePays1.RightToLeft = CType(resources.GetObject("lbTradAutrePays1.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.lbTradAutrePays1.Size = CType(resources.GetObject("lbTradAutrePays1.Size"), System.Drawing.Size)
		Me.lbTradAutrePays1.TabIndex = CType(resources.GetObject("lbTradAutrePays1.TabIndex"), Integer)
		Me.lbTradAutrePays1.Text = resources.GetString("lbTradAutrePays1.Text")
		Me.lbTradAutrePays1.TextAlign = CType(resources.GetObject("lbTradAutrePays1.TextAlign"), System.Drawing.ContentAlignment)
		Me.lbTradAutrePays1.Visible = CType(resources.GetObject("lbTradAutrePays1.Visible"), Boolean)
		'
		'lbTradPays
		'
		Me.lbTradPays.AccessibleDescription = resources.GetString("lbTradPays.AccessibleDescription")
		Me.lbTradPays.AccessibleName = resources.GetString("lbTradPays.AccessibleName")
		Me.lbTradPays.Anchor = CType(resources.GetObject("lbTradPays.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.lbTradPays.AutoSize = CType(resources.GetObject("lbTradPays.AutoSize"), Boolean)
		Me.lbTradPays.Dock = CType(resources.GetObject("lbTradPays.Dock"), System.Windows.Forms.DockStyle)
		Me.lbTradPays.Enabled = CType(resources.GetObject("lbTradPays.Enabled"), Boolean)
		Me.lbTradPays.Font = CType(resources.GetObject("lbTradPays.Font"), System.Drawing.Font)
		Me.lbTradPays.Image = CType(resources.GetObject("lbTradPays.Image"), System.Drawing.Image)
		Me.lbTradPays.ImageAlign = CType(resources.GetObject("lbTradPays.ImageAlign"), System.Drawing.ContentAlignment)
		Me.lbTradPays.ImageIndex = CType(resources.GetObject("lbTradPays.ImageIndex"), Integer)
		Me.lbTradPays.ImeMode = CType(resources.GetObject("lbTradPays.ImeMode"), System.Windows.Forms.ImeMode)
		Me.lbTradPays.Location = CType(resources.GetObject("lbTradPays.Location"), System.Drawing.Point)
		Me.lbTradPays.Name = "lbTradPays"
		Me.lbTradPays.RightToLeft = CType(resources.GetObject("lbTradPays.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.lbTradPays.Size = CType(resources.GetObject("lbTradPays.Size"), System.Drawing.Size)
		Me.lbTradPays.TabIndex = CType(resources.GetObject("lbTradPays.TabIndex"), Integer)
		Me.lbTradPays.Text = resources.GetString("lbTradPays.Text")
		Me.lbTradPays.TextAlign = CType(resources.GetObject("lbTradPays.TextAlign"), System.Drawing.ContentAlignment)
		Me.lbTradPays.Visible = CType(resources.GetObject("lbTradPays.Visible"), Boolean)
		'
		'TbSponsorName
		'
		Me.TbSponsorName.AccessibleDescription = resources.GetString("TbSponsorName.AccessibleDescription")
		Me.TbSponsorName.AccessibleName = resources.GetString("TbSponsorName.AccessibleName")
		Me.TbSponsorName.Anchor = CType(resources.GetObject("TbSponsorName.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.TbSponsorName.AutoSize = CType(resources.GetObject("TbSponsorName.AutoSize"), Boolean)
		Me.TbSponsorName.BackgroundImage = CType(resources.GetObject("TbSponsorName.BackgroundImage"), System.Drawing.Image)
		Me.TbSponsorName.Dock = CType(resources.GetObject("TbSponsorName.Dock"), System.Windows.Forms.DockStyle)
		Me.TbSponsorName.Enabled = CType(resources.GetObject("TbSponsorName.Enabled"), Boolean)
		Me.TbSponsorName.Font = CType(resources.GetObject("TbSponsorName.Font"), System.Drawing.Font)
		Me.TbSponsorName.ImeMode = CType(resources.GetObject("TbSponsorName.ImeMode"), System.Windows.Forms.ImeMode)
		Me.TbSponsorName.Location = CType(resources.GetObject("TbSponsorName.Location"), System.Drawing.Point)
		Me.TbSponsorName.MaxLength = CType(resources.GetObject("TbSponsorName.MaxLength"), Integer)
		Me.TbSponsorName.Multiline = CType(resources.GetObject("TbSponsorName.Multiline"), Boolean)
		Me.TbSponsorName.Name = "TbSponsorName"
		Me.TbSponsorName.PasswordChar = CType(resources.GetObject("TbSponsorName.PasswordChar"), Char)
		Me.TbSponsorName.RightToLeft = CType(resources.GetObject("TbSponsorName.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.TbSponsorName.ScrollBars = CType(resources.GetObject("TbSponsorName.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.TbSponsorName.Size = CType(resources.GetObject("TbSponsorName.Size"), System.Drawing.Size)
		Me.TbSponsorName.TabIndex = CType(resources.GetObject("TbSponsorName.TabIndex"), Integer)
		Me.TbSponsorName.Text = resources.GetString("TbSponsorName.Text")
		Me.TbSponsorName.TextAlign = CType(resources.GetObject("TbSponsorName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.TbSponsorName.Visible = CType(resources.GetObject("TbSponsorName.Visible"), Boolean)
		Me.TbSponsorName.WordWrap = CType(resources.GetObject("TbSponsorName.WordWrap"), Boolean)
		'
		'lbTradName
		'
		Me.lbTradName.AccessibleDescription = resources.GetString("lbTradName.AccessibleDescription")
		Me.lbTradName.AccessibleName = resources.GetString("lbTradName.AccessibleName")
		Me.lbTradName.Anchor = CType(resources.GetObject("lbTradName.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.lbTradName.AutoSize = CType(resources.GetObject("lbTradName.AutoSize"), Boolean)
		Me.lbTradName.Dock = CType(resources.GetObject("lbTradName.Dock"), System.Windows.Forms.DockStyle)
		Me.lbTradName.Enabled = CType(resources.GetObject("lbTradName.Enabled"), Boolean)
		Me.lbTradName.Font = CType(resources.GetObject("lbTradName.Font"), System.Drawing.Font)
		Me.lbTradName.Image = CType(resources.GetObject("lbTradName.Image"), System.Drawing.Image)
		Me.lbTradName.ImageAlign = CType(resources.GetObject("lbTradName.ImageAlign"), System.Drawing.ContentAlignment)
		Me.lbTradName.ImageIndex = CType(resources.GetObject("lbTradName.ImageIndex"), Integer)
		Me.lbTradName.ImeMode = CType(resources.GetObject("lbTradName.ImeMode"), System.Windows.Forms.ImeMode)
		Me.lbTradName.Location = CType(resources.GetObject("lbTradName.Location"), System.Drawing.Point)
		Me.lbTradName.Name = "lbTradName"
		Me.lbTradName.RightToLeft = CType(resources.GetObject("lbTradName.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.lbTradName.Size = CType(resources.GetObject("lbTradName.Size"), System.Drawing.Size)
		Me.lbTradName.TabIndex = CType(resources.GetObject("lbTradName.TabIndex"), Integer)
		Me.lbTradName.Text = resources.GetString("lbTradName.Text")
		Me.lbTradName.TextAlign = CType(resources.GetObject("lbTradName.TextAlign"), System.Drawing.ContentAlignment)
		Me.lbTradName.Visible = CType(resources.GetObject("lbTradName.Visible"), Boolean)
		'
		'pFiltreCyclist
		'
		Me.pFiltreCyclist.AccessibleDescription = resources.GetString("pFiltreCyclist.AccessibleDescription")
		Me.pFiltreCyclist.AccessibleName = resources.GetString("pFiltreCyclist.AccessibleName")
		Me.pFiltreCyclist.Anchor = CType(resources.GetObject("pFiltreCyclist.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.pFiltreCyclist.AutoScroll = CType(resources.GetObject("pFiltreCyclist.AutoScroll"), Boolean)
		Me.pFiltreCyclist.AutoScrollMargin = CType(resources.GetObject("pFiltreCyclist.AutoScrollMargin"), System.Drawing.Size)
		Me.pFiltreCyclist.AutoScrollMinSize = CType(resources.GetObject("pFiltreCyclist.AutoScrollMinSize"), System.Drawing.Size)
		Me.pFiltreCyclist.BackgroundImage = CType(resources.GetObject("pFiltreCyclist.BackgroundImage"), System.Drawing.Image)
		Me.pFiltreCyclist.Controls.Add(Me.gbFiltreCyclist)
		Me.pFiltreCyclist.Dock = CType(resources.GetObject("pFiltreCyclist.Dock"), System.Windows.Forms.DockStyle)
		Me.pFiltreCyclist.Enabled = CType(resources.GetObject("pFiltreCyclist.Enabled"), Boolean)
		Me.pFiltreCyclist.Font = CType(resources.GetObject("pFiltreCyclist.Font"), System.Drawing.Font)
		Me.pFiltreCyclist.ImeMode = CType(resources.GetObject("pFiltreCyclist.ImeMode"), System.Windows.Forms.ImeMode)
		Me.pFiltreCyclist.Location = CType(resources.GetObject("pFiltreCyclist.Location"), System.Drawing.Point)
		Me.pFiltreCyclist.Name = "pFiltreCyclist"
		Me.pFiltreCyclist.RightToLeft = CType(resources.GetObject("pFiltreCyclist.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.pFiltreCyclist.Size = CType(resources.GetObject("pFiltreCyclist.Size"), System.Drawing.Size)
		Me.pFiltreCyclist.TabIndex = CType(resources.GetObject("pFiltreCyclist.TabIndex"), Integer)
		Me.pFiltreCyclist.Text = resources.GetString("pFiltreCyclist.Text")
		Me.pFiltreCyclist.Visible = CType(resources.GetObject("pFiltreCyclist.Visible"), Boolean)
		'
		'gbFiltreCyclist
		'
		Me.gbFiltreCyclist.AccessibleDescription = resources.GetString("gbFiltreCyclist.AccessibleDescription")
		Me.gbFiltreCyclist.AccessibleName = resources.GetString("gbFiltreCyclist.AccessibleName")
		Me.gbFiltreCyclist.Anchor = CType(resources.GetObject("gbFiltreCyclist.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.gbFiltreCyclist.BackgroundImage = CType(resources.GetObject("gbFiltreCyclist.BackgroundImage"), System.Drawing.Image)
		Me.gbFiltreCyclist.Controls.Add(Me.NumericCarac)
		Me.gbFiltreCyclist.Controls.Add(Me.cbComparateur)
		Me.gbFiltreCyclist.Controls.Add(Me.tbValeurCyclist)
		Me.gbFiltreCyclist.Controls.Add(Me.cbChampsCyclist)
		Me.gbFiltreCyclist.Controls.Add(Me.cbFiltreCyclist)
		Me.gbFiltreCyclist.Dock = CType(resources.GetObject("gbFiltreCyclist.Dock"), System.Windows.Forms.DockStyle)
		Me.gbFiltreCyclist.Enabled = CType(resources.GetObject("gbFiltreCyclist.Enabled"), Boolean)
		Me.gbFiltreCyclist.Font = CType(resources.GetObject("gbFiltreCyclist.Font"), System.Drawing.Font)
		Me.gbFiltreCyclist.ImeMode = CType(resources.GetObject("gbFiltreCyclist.ImeMode"), System.Windows.Forms.ImeMode)
		Me.gbFiltreCyclist.Location = CType(resources.GetObject("gbFiltreCyclist.Location"), System.Drawing.Point)
		Me.gbFiltreCyclist.Name = "gbFiltreCyclist"
		Me.gbFiltreCyclist.RightToLeft = CType(resources.GetObject("gbFiltreCyclist.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.gbFiltreCyclist.Size = CType(resources.GetObject("gbFiltreCyclist.Size"), System.Drawing.Size)
		Me.gbFiltreCyclist.TabIndex = CType(resources.GetObject("gbFiltreCyclist.TabIndex"), Integer)
		Me.gbFiltreCyclist.TabStop = False
		Me.gbFiltreCyclist.Text = resources.GetString("gbFiltreCyclist.Text")
		Me.gbFiltreCyclist.Visible = CType(resources.GetObject("gbFiltreCyclist.Visible"), Boolean)
		'
		'NumericCarac
		'
		Me.NumericCarac.AccessibleDescription = resources.GetString("NumericCarac.AccessibleDescription")
		Me.NumericCarac.AccessibleName = resources.GetString("NumericCarac.AccessibleName")
		Me.NumericCarac.Anchor = CType(resources.GetObject("NumericCarac.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.NumericCarac.Dock = CType(resources.GetObject("NumericCarac.Dock"), System.Windows.Forms.DockStyle)
		Me.NumericCarac.Enabled = CType(resources.GetObject("NumericCarac.Enabled"), Boolean)
		Me.NumericCarac.Font = CType(resources.GetObject("NumericCarac.Font"), System.Drawing.Font)
		Me.NumericCarac.ImeMode = CType(resources.GetObject("NumericCarac.ImeMode"), System.Windows.Forms.ImeMode)
		Me.NumericCarac.Location = CType(resources.GetObject("NumericCarac.Location"), System.Drawing.Point)
		Me.NumericCarac.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
		Me.NumericCarac.Name = "NumericCarac"
		Me.NumericCarac.RightToLeft = CType(resources.GetObject("NumericCarac.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.NumericCarac.Size = CType(resources.GetObject("NumericCarac.Size"), System.Drawing.Size)
		Me.NumericCarac.TabIndex = CType(resources.GetObject("NumericCarac.TabIndex"), Integer)
		Me.NumericCarac.TextAlign = CType(resources.GetObject("NumericCarac.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.NumericCarac.ThousandsSeparator = CType(resources.GetObject("NumericCarac.ThousandsSeparator"), Boolean)
		Me.NumericCarac.UpDownAlign = CType(resources.GetObject("NumericCarac.UpDownAlign"), System.Windows.Forms.LeftRightAlignment)
		Me.NumericCarac.Visible = CType(resources.GetObject("NumericCarac.Visible"), Boolean)
		'
		'cbComparateur
		'
		Me.cbComparateur.AccessibleDescription = resources.GetString("cbComparateur.AccessibleDescription")
		Me.cbComparateur.AccessibleName = resources.GetString("cbComparateur.AccessibleName")
		Me.cbComparateur.Anchor = CType(resources.GetObject("cbComparateur.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.cbComparateur.BackgroundImage = CType(resources.GetObject("cbComparateur.BackgroundImage"), System.Drawing.Image)
		Me.cbComparateur.Dock = CType(resources.GetObject("cbComparateur.Dock"), System.Windows.Forms.DockStyle)
		Me.cbComparateur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbComparateur.Enabled = CType(resources.GetObject("cbComparateur.Enabled"), Boolean)
		Me.cbComparateur.Font = CType(resources.GetObject("cbComparateur.Font"), System.Drawing.Font)
		Me.cbComparateur.ImeMode = CType(resources.GetObject("cbComparateur.ImeMode"), System.Windows.Forms.ImeMode)
		Me.cbComparateur.IntegralHeight = CType(resources.GetObject("cbComparateur.IntegralHeight"), Boolean)
		Me.cbComparateur.ItemHeight = CType(resources.GetObject("cbComparateur.ItemHeight"), Integer)
		Me.cbComparateur.Location = CType(resources.GetObject("cbComparateur.Location"), System.Drawing.Point)
		Me.cbComparateur.MaxDropDownItems = CType(resources.GetObject("cbComparateur.MaxDropDownItems"), Integer)
		Me.cbComparateur.MaxLength = CType(resources.GetObject("cbComparateur.MaxLength"), Integer)
		Me.cbComparateur.Name = "cbComparateur"
		Me.cbComparateur.RightToLeft = CType(resources.GetObject("cbComparateur.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.cbComparateur.Size = CType(resources.GetObject("cbComparateur.Size"), System.Drawing.Size)
		Me.cbComparateur.TabIndex = CType(resources.GetObject("cbComparateur.TabIndex"), Integer)
		Me.cbComparateur.Text = resources.GetString("cbComparateur.Text")
		Me.cbComparateur.Visible = CType(resources.GetObject("cbComparateur.Visible"), Boolean)
		'
		'tbValeurCyclist
		'
		Me.tbValeurCyclist.AccessibleDescription = resources.GetString("tbValeurCyclist.AccessibleDescription")
		Me.tbValeurCyclist.AccessibleName = resources.GetString("tbValeurCyclist.AccessibleName")
		Me.tbValeurCyclist.Anchor = CType(resources.GetObject("tbValeurCyclist.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.tbValeurCyclist.AutoSize = CType(resources.GetObject("tbValeurCyclist.AutoSize"), Boolean)
		Me.tbValeurCyclist.BackgroundImage = CType(resources.GetObject("tbValeurCyclist.BackgroundImage"), System.Drawing.Image)
		Me.tbValeurCyclist.Dock = CType(resources.GetObject("tbValeurCyclist.Dock"), System.Windows.Forms.DockStyle)
		Me.tbValeurCyclist.Enabled = CType(resources.GetObject("tbValeurCyclist.Enabled"), Boolean)
		Me.tbValeurCyclist.Font = CType(resources.GetObject("tbValeurCyclist.Font"), System.Drawing.Font)
		Me.tbValeurCyclist.ImeMode = CType(resources.GetObject("tbValeurCyclist.ImeMode"), System.Windows.Forms.ImeMode)
		Me.tbValeurCyclist.Location = CType(resources.GetObject("tbValeurCyclist.Location"), System.Drawing.Point)
		Me.tbValeurCyclist.MaxLength = CType(resources.GetObject("tbValeurCyclist.MaxLength"), Integer)
		Me.tbValeurCyclist.Multiline = CType(resources.GetObject("tbValeurCyclist.Multiline"), Boolean)
		Me.tbValeurCyclist.Name = "tbValeurCyclist"
		Me.tbValeurCyclist.PasswordChar = CType(resources.GetObject("tbValeurCyclist.PasswordChar"), Char)
		Me.tbValeurCyclist.RightToLeft = CType(resources.GetObject("tbValeurCyclist.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.tbValeurCyclist.ScrollBars = CType(resources.GetObject("tbValeurCyclist.ScrollBars"), System.Windows.Forms.ScrollBars)
		Me.tbValeurCyclist.Size = CType(resources.GetObject("tbValeurCyclist.Size"), System.Drawing.Size)
		Me.tbValeurCyclist.TabIndex = CType(resources.GetObject("tbValeurCyclist.TabIndex"), Integer)
		Me.tbValeurCyclist.Text = resources.GetString("tbValeurCyclist.Text")
		Me.tbValeurCyclist.TextAlign = CType(resources.GetObject("tbValeurCyclist.TextAlign"), System.Windows.Forms.HorizontalAlignment)
		Me.tbValeurCyclist.Visible = CType(resources.GetObject("tbValeurCyclist.Visible"), Boolean)
		Me.tbValeurCyclist.WordWrap = CType(resources.GetObject("tbValeurCyclist.WordWrap"), Boolean)
		'
		'cbChampsCyclist
		'
		Me.cbChampsCyclist.AccessibleDescription = resources.GetString("cbChampsCyclist.AccessibleDescription")
		Me.cbChampsCyclist.AccessibleName = resources.GetString("cbChampsCyclist.AccessibleName")
		Me.cbChampsCyclist.Anchor = CType(resources.GetObject("cbChampsCyclist.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.cbChampsCyclist.BackgroundImage = CType(resources.GetObject("cbChampsCyclist.BackgroundImage"), System.Drawing.Image)
		Me.cbChampsCyclist.Dock = CType(resources.GetObject("cbChampsCyclist.Dock"), System.Windows.Forms.DockStyle)
		Me.cbChampsCyclist.Enabled = CType(resources.GetObject("cbChampsCyclist.Enabled"), Boolean)
		Me.cbChampsCyclist.Font = CType(resources.GetObject("cbChampsCyclist.Font"), System.Drawing.Font)
		Me.cbChampsCyclist.ImeMode = CType(resources.GetObject("cbChampsCyclist.ImeMode"), System.Windows.Forms.ImeMode)
		Me.cbChampsCyclist.IntegralHeight = CType(resources.GetObject("cbChampsCyclist.IntegralHeight"), Boolean)
		Me.cbChampsCyclist.ItemHeight = CType(resources.GetObject("cbChampsCyclist.ItemHeight"), Integer)
		Me.cbChampsCyclist.Location = CType(resources.GetObject("cbChampsCyclist.Location"), System.Drawing.Point)
		Me.cbChampsCyclist.MaxDropDownItems = CType(resources.GetObject("cbChampsCyclist.MaxDropDownItems"), Integer)
		Me.cbChampsCyclist.MaxLength = CType(resources.GetObject("cbChampsCyclist.MaxLength"), Integer)
		Me.cbChampsCyclist.Name = "cbChampsCyclist"
		Me.cbChampsCyclist.RightToLeft = CType(resources.GetObject("cbChampsCyclist.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.cbChampsCyclist.Size = CType(resources.GetObject("cbChampsCyclist.Size"), System.Drawing.Size)
		Me.cbChampsCyclist.TabIndex = CType(resources.GetObject("cbChampsCyclist.TabIndex"), Integer)
		Me.cbChampsCyclist.Text = resources.GetString("cbChampsCyclist.Text")
		Me.cbChampsCyclist.Visible = CType(resources.GetObject("cbChampsCyclist.Visible"), Boolean)
		'
		'cbFiltreCyclist
		'
		Me.cbFiltreCyclist.AccessibleDescription = resources.GetString("cbFiltreCyclist.AccessibleDescription")
		Me.cbFiltreCyclist.AccessibleName = resources.GetString("cbFiltreCyclist.AccessibleName")
		Me.cbFiltreCyclist.Anchor = CType(resources.GetObject("cbFiltreCyclist.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.cbFiltreCyclist.Appearance = CType(resources.GetObject("cbFiltreCyclist.Appearance"), System.Windows.Forms.Appearance)
		Me.cbFiltreCyclist.BackgroundImage = CType(resources.GetObject("cbFiltreCyclist.BackgroundImage"), System.Drawing.Image)
		Me.cbFiltreCyclist.CheckAlign = CType(resources.GetObject("cbFiltreCyclist.CheckAlign"), System.Drawing.ContentAlignment)
		Me.cbFiltreCyclist.Dock = CType(resources.GetObject("cbFiltreCyclist.Dock"), System.Windows.Forms.DockStyle)
		Me.cbFiltreCyclist.Enabled = CType(resources.GetObject("cbFiltreCyclist.Enabled"), Boolean)
		Me.cbFiltreCyclist.FlatStyle = CType(resources.GetObject("cbFiltreCyclist.FlatStyle"), System.Windows.Forms.FlatStyle)
		Me.cbFiltreCyclist.Font = CType(resources.GetObject("cbFiltreCyclist.Font"), System.Drawing.Font)
		Me.cbFiltreCyclist.Image = CType(resources.GetObject("cbFiltreCyclist.Image"), System.Drawing.Image)
		Me.cbFiltreCyclist.ImageAlign = CType(resources.GetObject("cbFiltreCyclist.ImageAlign"), System.Drawing.ContentAlignment)
		Me.cbFiltreCyclist.ImageIndex = CType(resources.GetObject("cbFiltreCyclist.ImageIndex"), Integer)
		Me.cbFiltreCyclist.ImeMode = CType(resources.GetObject("cbFiltreCyclist.ImeMode"), System.Windows.Forms.ImeMode)
		Me.cbFiltreCyclist.Location = CType(resources.GetObject("cbFiltreCyclist.Location"), System.Drawing.Point)
		Me.cbFiltreCyclist.Name = "cbFiltreCyclist"
		Me.cbFiltreCyclist.RightToLeft = CType(resources.GetObject("cbFiltreCyclist.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.cbFiltreCyclist.Size = CType(resources.GetObject("cbFiltreCyclist.Size"), System.Drawing.Size)
		Me.cbFiltreCyclist.TabIndex = CType(resources.GetObject("cbFiltreCyclist.TabIndex"), Integer)
		Me.cbFiltreCyclist.Text = resources.GetString("cbFiltreCyclist.Text")
		Me.cbFiltreCyclist.TextAlign = CType(resources.GetObject("cbFiltreCyclist.TextAlign"), System.Drawing.ContentAlignment)
		Me.cbFiltreCyclist.Visible = CType(resources.GetObject("cbFiltreCyclist.Visible"), Boolean)
		'
		'pFiltreSponsor
		'
		Me.pFiltreSponsor.AccessibleDescription = resources.GetString("pFiltreSponsor.AccessibleDescription")
		Me.pFiltreSponsor.AccessibleName = resources.GetString("pFiltreSponsor.AccessibleName")
		Me.pFiltreSponsor.Anchor = CType(resources.GetObject("pFiltreSponsor.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.pFiltreSponsor.AutoScroll = CType(resources.GetObject("pFiltreSponsor.AutoScroll"), Boolean)
		Me.pFiltreSponsor.AutoScrollMargin = CType(resources.GetObject("pFiltreSponsor.AutoScrollMargin"), System.Drawing.Size)
		Me.pFiltreSponsor.AutoScrollMinSize = CType(resources.GetObject("pFiltreSponsor.AutoScrollMinSize"), System.Drawing.Size)
		Me.pFiltreSponsor.BackgroundImage = CType(resources.GetObject("pFiltreSponsor.BackgroundImage"), System.Drawing.Image)
		Me.pFiltreSponsor.Controls.Add(Me.gbFiltreSponsor)
		Me.pFiltreSponsor.Dock = CType(resources.GetObject("pFiltreSponsor.Dock"), System.Windows.Forms.DockStyle)
		Me.pFiltreSponsor.Enabled = CType(resources.GetObject("pFiltreSponsor.Enabled"), Boolean)
		Me.pFiltreSponsor.Font = CType(resources.GetObject("pFiltreSponsor.Font"), System.Drawing.Font)
		Me.pFiltreSponsor.ImeMode = CType(resources.GetObject("pFiltreSponsor.ImeMode"), System.Windows.Forms.ImeMode)
		Me.pFiltreSponsor.Location = CType(resources.GetObject("pFiltreSponsor.Location"), System.Drawing.Point)
		Me.pFiltreSponsor.Name = "pFiltreSponsor"
		Me.pFiltreSponsor.RightToLeft = CType(resources.GetObject("pFiltreSponsor.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.pFiltreSponsor.Size = CType(resources.GetObject("pFiltreSponsor.Size"), System.Drawing.Size)
		Me.pFiltreSponsor.TabIndex = CType(resources.GetObject("pFiltreSponsor.TabIndex"), Integer)
		Me.pFiltreSponsor.Text = resources.GetString("pFiltreSponsor.Text")
		Me.pFiltreSponsor.Visible = CType(resources.GetObject("pFiltreSponsor.Visible"), Boolean)
		'
		'gbFiltreSponsor
		'
		Me.gbFiltreSponsor.AccessibleDescription = resources.GetString("gbFiltreSponsor.AccessibleDescription")
		Me.gbFiltreSponsor.AccessibleName = resources.GetString("gbFiltreSponsor.AccessibleName")
		Me.gbFiltreSponsor.Anchor = CType(resources.GetObject("gbFiltreSponsor.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.gbFiltreSponsor.BackgroundImage = CType(resources.GetObject("gbFiltreSponsor.BackgroundImage"), System.Drawing.Image)
		Me.gbFiltreSponsor.Controls.Add(Me.tbValeurSponsor)
		Me.gbFiltreSponsor.Controls.Add(Me.cbChampsSponsor)
		Me.gbFiltreSponsor.Controls.Add(Me.cbFiltreSponsor)
		Me.gbFiltreSponsor.Dock = CType(resources.GetObject("gbFiltreSponsor.Dock"), System.Windows.Forms.DockStyle)
		Me.gbFiltreSponsor.Enabled = CType(resources.GetObject("gbFiltreSponsor.Enabled"), Boolean)
		Me.gbFiltreSponsor.Font = CType(resources.GetObject("gbFiltreSponsor.Font"), System.Drawing.Font)
		Me.gbFiltreSponsor.ImeMode = CType(resources.GetObject("gbFiltreSponsor.ImeMode"), System.Windows.Forms.ImeMode)
		Me.gbFiltreSponsor.Location = CType(resources.GetObject("gbFiltreSponsor.Location"), System.Drawing.Point)
		Me.gbFiltreSponsor.Name = "gbFiltreSponsor"
		Me.gbFiltreSponsor.RightToLeft = CType(resources.GetObject("gbFiltreSponsor.RightToLeft"), System.Windows.Forms.RightToLeft)
		Me.gbFiltreSponsor.Size = CType(resources.GetObject("gbFiltreSponsor.Size"), System.Drawing.Size)
		Me.gbFiltreSponsor.TabIndex = CType(resources.GetObject("gbFiltreSponsor.TabIndex"), Integer)
		Me.gbFiltreSponsor.TabStop = False
		Me.gbFiltreSponsor.Text = resources.GetString("gbFiltreSponsor.Text")
		Me.gbFiltreSponsor.Visible = CType(resources.GetObject("gbFiltreSponsor.Visible"), Boolean)
		'
		'tbValeurSponsor
		'
		Me.tbValeurSponsor.AccessibleDescription = resources.GetString("tbValeurSponsor.AccessibleDescription")
		Me.tbValeurSponsor.AccessibleName = resources.GetString("tbValeurSponsor.AccessibleName")
		Me.tbValeurSponsor.Anchor = CType(resources.GetObject("tbValeurSponsor.Anchor"), System.Windows.Forms.AnchorStyles)
		Me.tbValeurSponsor.AutoSize = CType(resources.GetObject("tbValeurSponsor.AutoSize"), Boolean)
		Me.tbValeurSponsor.BackgroundImage = CType(resources.GetObject("tbValeurSponsor.BackgroundImage"), System.Drawing.Image)
		Me.tbValeurSponsor.Dock = CType(resources.GetObject("tbValeurSponsor.Dock"), System.Windows.Forms.DockStyle)
		Me.tbValeurSponsor.Enabled = CType(resources.GetObject("tbValeurSponsor.Enabled"), Boolean)
		Me.tbValeurSponsor.Font = CType(resources.GetObject("tbValeurSponsor.Font"), System.Drawing.Font)
		Me.tbValeurSponsor.ImeMode = CType(resources.GetObject("tbValeurSponsor.ImeMode"), System.Windows.Forms.ImeMode)
		Me.tbValeurSponsor.Location = CType(resources.GetObject("tbValeurSponsor.Location"), System.Drawing.Point)
		Me.tbValeurSponsor.MaxLength = CType(resources.GetObject("tbValeurSponsor.MaxLength"), Integer)
		Me.tbValeurSponsor.Multiline = CType(resources.GetObject("tbValeurSponsor.Multiline"), Boolean)
		Me.tbValeurSponsor.Name = "tbValeurSponsor"
	End Sub
	
#End Region
	
End Class
