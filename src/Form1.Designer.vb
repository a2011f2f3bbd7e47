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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SetupToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.previewToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReddotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YellowdotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GreendotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlueDotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OrangeDotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GreenArrowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedStarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.RedpinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YellowpinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GreenpinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BluepinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.RestaurantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GolfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CoffeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HospitalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShadowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaReddotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaYellowdotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaGreendotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaBluedotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.shaOrangeDotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.shaSunToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.shaGreenArrowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.shaRedStarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ShaRedpinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaYellowpinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaGreenpinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaBluepinToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ShaRestaurantToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaGolfToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaCoffeeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShaHospitalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightBlue
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.IconToolStripMenuItem, Me.ShadowsToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(579, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.BackColor = System.Drawing.Color.LightBlue
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.ToolStripSeparator1, Me.SetupToolStripMenuItem3, Me.previewToolStripMenuItem3, Me.PrintToolStripMenuItem3, Me.ToolStripSeparator6, Me.DeleteToolStripMenuItem, Me.LoadToolStripMenuItem, Me.HideToolStripMenuItem, Me.ToolStripSeparator7, Me.ExitToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ContentsToolStripMenuItem.Image = My.Resources.Resources.contents
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ContentsToolStripMenuItem.Tag = "Help"
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.IndexToolStripMenuItem.Tag = "HelpIndex"
        Me.IndexToolStripMenuItem.Text = "I&ndex"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(161, 6)
        '
        'SetupToolStripMenuItem3
        '
        Me.SetupToolStripMenuItem3.Image = My.Resources.Resources.page_setup
        Me.SetupToolStripMenuItem3.Name = "SetupToolStripMenuItem3"
        Me.SetupToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.SetupToolStripMenuItem3.ShowShortcutKeys = False
        Me.SetupToolStripMenuItem3.Size = New System.Drawing.Size(164, 22)
        Me.SetupToolStripMenuItem3.Text = "Page Set&up"
        '
        'previewToolStripMenuItem3
        '
        Me.previewToolStripMenuItem3.Name = "previewToolStripMenuItem3"
        Me.previewToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.previewToolStripMenuItem3.ShowShortcutKeys = False
        Me.previewToolStripMenuItem3.Size = New System.Drawing.Size(164, 22)
        Me.previewToolStripMenuItem3.Text = "Print Pre&view"
        '
        'PrintToolStripMenuItem3
        '
        Me.PrintToolStripMenuItem3.Image = My.Resources.Resources.print
        Me.PrintToolStripMenuItem3.Name = "PrintToolStripMenuItem3"
        Me.PrintToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem3.Size = New System.Drawing.Size(164, 22)
        Me.PrintToolStripMenuItem3.Text = "&Print..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(161, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = My.Resources.Resources.deleteMark
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        Me.DeleteToolStripMenuItem.ToolTipText = "Remove all markers"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Image = My.Resources.Resources.bluedot48
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.LoadToolStripMenuItem.Text = "&Load"
        Me.LoadToolStripMenuItem.ToolTipText = "Add all markers"
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.HideToolStripMenuItem.Text = "&Hide"
        Me.HideToolStripMenuItem.ToolTipText = "Hide Menu bar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(161, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources._exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.ShowShortcutKeys = False
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ExitToolStripMenuItem.ToolTipText = "Terminate Map Marker"
        '
        'IconToolStripMenuItem
        '
        Me.IconToolStripMenuItem.BackColor = System.Drawing.Color.LightBlue
        Me.IconToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReddotToolStripMenuItem, Me.YellowdotToolStripMenuItem, Me.GreendotToolStripMenuItem, Me.BlueDotToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.RedpinToolStripMenuItem, Me.YellowpinToolStripMenuItem, Me.GreenpinToolStripMenuItem, Me.BluepinToolStripMenuItem, Me.ToolStripSeparator3, Me.RestaurantToolStripMenuItem, Me.GolfToolStripMenuItem, Me.CoffeeToolStripMenuItem, Me.HospitalToolStripMenuItem})
        Me.IconToolStripMenuItem.Name = "IconToolStripMenuItem"
        Me.IconToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.IconToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.IconToolStripMenuItem.Text = "&Markers"
        '
        'ReddotToolStripMenuItem
        '
        Me.ReddotToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ReddotToolStripMenuItem.Image = My.Resources.Resources.red_dot
        Me.ReddotToolStripMenuItem.Name = "ReddotToolStripMenuItem"
        Me.ReddotToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ReddotToolStripMenuItem.Tag = "1"
        Me.ReddotToolStripMenuItem.Text = "Red Dot"
        '
        'YellowdotToolStripMenuItem
        '
        Me.YellowdotToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.YellowdotToolStripMenuItem.Image = My.Resources.Resources.yellow_dot
        Me.YellowdotToolStripMenuItem.Name = "YellowdotToolStripMenuItem"
        Me.YellowdotToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.YellowdotToolStripMenuItem.Tag = "2"
        Me.YellowdotToolStripMenuItem.Text = "Yellow Dot"
        '
        'GreendotToolStripMenuItem
        '
        Me.GreendotToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.GreendotToolStripMenuItem.Image = My.Resources.Resources.green_dot
        Me.GreendotToolStripMenuItem.Name = "GreendotToolStripMenuItem"
        Me.GreendotToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.GreendotToolStripMenuItem.Tag = "3"
        Me.GreendotToolStripMenuItem.Text = "Green Dot"
        '
        'BlueDotToolStripMenuItem
        '
        Me.BlueDotToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BlueDotToolStripMenuItem.Image = My.Resources.Resources.blue_dot
        Me.BlueDotToolStripMenuItem.Name = "BlueDotToolStripMenuItem"
        Me.BlueDotToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.BlueDotToolStripMenuItem.Tag = "4"
        Me.BlueDotToolStripMenuItem.Text = "Blue Dot"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrangeDotToolStripMenuItem, Me.SunToolStripMenuItem, Me.GreenArrowToolStripMenuItem, Me.RedStarToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuItem1.Text = "More..."
        '
        'OrangeDotToolStripMenuItem
        '
        Me.OrangeDotToolStripMenuItem.Image = My.Resources.Resources.orange_dot
        Me.OrangeDotToolStripMenuItem.Name = "OrangeDotToolStripMenuItem"
        Me.OrangeDotToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.OrangeDotToolStripMenuItem.Tag = "13"
        Me.OrangeDotToolStripMenuItem.Text = "Orange Dot"
        '
        'SunToolStripMenuItem
        '
        Me.SunToolStripMenuItem.Image = My.Resources.Resources.sun
        Me.SunToolStripMenuItem.Name = "SunToolStripMenuItem"
        Me.SunToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.SunToolStripMenuItem.Tag = "14"
        Me.SunToolStripMenuItem.Text = "Sun"
        '
        'GreenArrowToolStripMenuItem
        '
        Me.GreenArrowToolStripMenuItem.Image = My.Resources.Resources.arrow
        Me.GreenArrowToolStripMenuItem.Name = "GreenArrowToolStripMenuItem"
        Me.GreenArrowToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.GreenArrowToolStripMenuItem.Tag = "15"
        Me.GreenArrowToolStripMenuItem.Text = "Green Arrow"
        '
        'RedStarToolStripMenuItem
        '
        Me.RedStarToolStripMenuItem.Image = My.Resources.Resources.star
        Me.RedStarToolStripMenuItem.Name = "RedStarToolStripMenuItem"
        Me.RedStarToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.RedStarToolStripMenuItem.Tag = "16"
        Me.RedStarToolStripMenuItem.Text = "Red Star"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(128, 6)
        '
        'RedpinToolStripMenuItem
        '
        Me.RedpinToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.RedpinToolStripMenuItem.Image = My.Resources.Resources.red_pushpin
        Me.RedpinToolStripMenuItem.Name = "RedpinToolStripMenuItem"
        Me.RedpinToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.RedpinToolStripMenuItem.Tag = "5"
        Me.RedpinToolStripMenuItem.Text = "Red Pin"
        '
        'YellowpinToolStripMenuItem
        '
        Me.YellowpinToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.YellowpinToolStripMenuItem.Image = My.Resources.Resources.ylw_pushpin
        Me.YellowpinToolStripMenuItem.Name = "YellowpinToolStripMenuItem"
        Me.YellowpinToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.YellowpinToolStripMenuItem.Tag = "6"
        Me.YellowpinToolStripMenuItem.Text = "Yellow Pin"
        '
        'GreenpinToolStripMenuItem
        '
        Me.GreenpinToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.GreenpinToolStripMenuItem.Image = My.Resources.Resources.grn_pushpin
        Me.GreenpinToolStripMenuItem.Name = "GreenpinToolStripMenuItem"
        Me.GreenpinToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.GreenpinToolStripMenuItem.Tag = "7"
        Me.GreenpinToolStripMenuItem.Text = "Green Pin"
        '
        'BluepinToolStripMenuItem
        '
        Me.BluepinToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BluepinToolStripMenuItem.Image = My.Resources.Resources.blue_pushpin
        Me.BluepinToolStripMenuItem.Name = "BluepinToolStripMenuItem"
        Me.BluepinToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.BluepinToolStripMenuItem.Tag = "8"
        Me.BluepinToolStripMenuItem.Text = "Blue Pin"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(128, 6)
        '
        'RestaurantToolStripMenuItem
        '
        Me.RestaurantToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.RestaurantToolStripMenuItem.Image = My.Resources.Resources.restaurant1
        Me.RestaurantToolStripMenuItem.Name = "RestaurantToolStripMenuItem"
        Me.RestaurantToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.RestaurantToolStripMenuItem.Tag = "9"
        Me.RestaurantToolStripMenuItem.Text = "Restaurant"
        '
        'GolfToolStripMenuItem
        '
        Me.GolfToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.GolfToolStripMenuItem.Image = My.Resources.Resources.golfer
        Me.GolfToolStripMenuItem.Name = "GolfToolStripMenuItem"
        Me.GolfToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.GolfToolStripMenuItem.Tag = "10"
        Me.GolfToolStripMenuItem.Text = "Golf"
        '
        'CoffeeToolStripMenuItem
        '
        Me.CoffeeToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CoffeeToolStripMenuItem.Image = My.Resources.Resources.coffeehouse
        Me.CoffeeToolStripMenuItem.Name = "CoffeeToolStripMenuItem"
        Me.CoffeeToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.CoffeeToolStripMenuItem.Tag = "11"
        Me.CoffeeToolStripMenuItem.Text = "Coffee"
        '
        'HospitalToolStripMenuItem
        '
        Me.HospitalToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.HospitalToolStripMenuItem.Image = My.Resources.Resources.hospitals1
        Me.HospitalToolStripMenuItem.Name = "HospitalToolStripMenuItem"
        Me.HospitalToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.HospitalToolStripMenuItem.Tag = "12"
        Me.HospitalToolStripMenuItem.Text = "Hospital"
        '
        'ShadowsToolStripMenuItem
        '
        Me.ShadowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShaReddotToolStripMenuItem1, Me.ShaYellowdotToolStripMenuItem1, Me.ShaGreendotToolStripMenuItem1, Me.ShaBluedotToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripSeparator4, Me.ShaRedpinToolStripMenuItem1, Me.ShaYellowpinToolStripMenuItem1, Me.ShaGreenpinToolStripMenuItem1, Me.ShaBluepinToolStripMenuItem1, Me.ToolStripSeparator5, Me.ShaRestaurantToolStripMenuItem1, Me.ShaGolfToolStripMenuItem1, Me.ShaCoffeeToolStripMenuItem1, Me.ShaHospitalToolStripMenuItem1})
        Me.ShadowsToolStripMenuItem.Name = "ShadowsToolStripMenuItem"
        Me.ShadowsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ShadowsToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ShadowsToolStripMenuItem.Text = "Sha&dows"
        '
        'ShaReddotToolStripMenuItem1
        '
        Me.ShaReddotToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaReddotToolStripMenuItem1.Image = My.Resources.Resources.reddot48
        Me.ShaReddotToolStripMenuItem1.Name = "ShaReddotToolStripMenuItem1"
        Me.ShaReddotToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaReddotToolStripMenuItem1.Tag = "-1"
        Me.ShaReddotToolStripMenuItem1.Text = "Red Dot"
        '
        'ShaYellowdotToolStripMenuItem1
        '
        Me.ShaYellowdotToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaYellowdotToolStripMenuItem1.Image = My.Resources.Resources.yellowdot
        Me.ShaYellowdotToolStripMenuItem1.Name = "ShaYellowdotToolStripMenuItem1"
        Me.ShaYellowdotToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaYellowdotToolStripMenuItem1.Tag = "-2"
        Me.ShaYellowdotToolStripMenuItem1.Text = "Yellow Dot"
        '
        'ShaGreendotToolStripMenuItem1
        '
        Me.ShaGreendotToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaGreendotToolStripMenuItem1.Image = My.Resources.Resources.greendot48
        Me.ShaGreendotToolStripMenuItem1.Name = "ShaGreendotToolStripMenuItem1"
        Me.ShaGreendotToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaGreendotToolStripMenuItem1.Tag = "-3"
        Me.ShaGreendotToolStripMenuItem1.Text = "Green Dot"
        '
        'ShaBluedotToolStripMenuItem1
        '
        Me.ShaBluedotToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaBluedotToolStripMenuItem1.Image = My.Resources.Resources.bluedot48
        Me.ShaBluedotToolStripMenuItem1.Name = "ShaBluedotToolStripMenuItem1"
        Me.ShaBluedotToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaBluedotToolStripMenuItem1.Tag = "-4"
        Me.ShaBluedotToolStripMenuItem1.Text = "Blue Dot"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.shaOrangeDotToolStripMenuItem1, Me.shaSunToolStripMenuItem1, Me.shaGreenArrowToolStripMenuItem1, Me.shaRedStarToolStripMenuItem1})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuItem2.Text = "More..."
        '
        'shaOrangeDotToolStripMenuItem1
        '
        Me.shaOrangeDotToolStripMenuItem1.Image = My.Resources.Resources.orangedot48
        Me.shaOrangeDotToolStripMenuItem1.Name = "shaOrangeDotToolStripMenuItem1"
        Me.shaOrangeDotToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.shaOrangeDotToolStripMenuItem1.Tag = "-13"
        Me.shaOrangeDotToolStripMenuItem1.Text = "Orange Dot"
        '
        'shaSunToolStripMenuItem1
        '
        Me.shaSunToolStripMenuItem1.Image = My.Resources.Resources.sun48
        Me.shaSunToolStripMenuItem1.Name = "shaSunToolStripMenuItem1"
        Me.shaSunToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.shaSunToolStripMenuItem1.Tag = "-14"
        Me.shaSunToolStripMenuItem1.Text = "Sun"
        '
        'shaGreenArrowToolStripMenuItem1
        '
        Me.shaGreenArrowToolStripMenuItem1.Image = My.Resources.Resources.greenArrow
        Me.shaGreenArrowToolStripMenuItem1.Name = "shaGreenArrowToolStripMenuItem1"
        Me.shaGreenArrowToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.shaGreenArrowToolStripMenuItem1.Tag = "-15"
        Me.shaGreenArrowToolStripMenuItem1.Text = "Green Arrow"
        '
        'shaRedStarToolStripMenuItem1
        '
        Me.shaRedStarToolStripMenuItem1.Image = My.Resources.Resources.starshade
        Me.shaRedStarToolStripMenuItem1.Name = "shaRedStarToolStripMenuItem1"
        Me.shaRedStarToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.shaRedStarToolStripMenuItem1.Tag = "-16"
        Me.shaRedStarToolStripMenuItem1.Text = "Red Star"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(128, 6)
        '
        'ShaRedpinToolStripMenuItem1
        '
        Me.ShaRedpinToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaRedpinToolStripMenuItem1.Image = My.Resources.Resources.redpin48
        Me.ShaRedpinToolStripMenuItem1.Name = "ShaRedpinToolStripMenuItem1"
        Me.ShaRedpinToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaRedpinToolStripMenuItem1.Tag = "-5"
        Me.ShaRedpinToolStripMenuItem1.Text = "Red Pin"
        '
        'ShaYellowpinToolStripMenuItem1
        '
        Me.ShaYellowpinToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaYellowpinToolStripMenuItem1.Image = My.Resources.Resources.yellowpin48
        Me.ShaYellowpinToolStripMenuItem1.Name = "ShaYellowpinToolStripMenuItem1"
        Me.ShaYellowpinToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaYellowpinToolStripMenuItem1.Tag = "-6"
        Me.ShaYellowpinToolStripMenuItem1.Text = "Yellow Pin"
        '
        'ShaGreenpinToolStripMenuItem1
        '
        Me.ShaGreenpinToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaGreenpinToolStripMenuItem1.Image = My.Resources.Resources.greenpin48
        Me.ShaGreenpinToolStripMenuItem1.Name = "ShaGreenpinToolStripMenuItem1"
        Me.ShaGreenpinToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaGreenpinToolStripMenuItem1.Tag = "-7"
        Me.ShaGreenpinToolStripMenuItem1.Text = "Green Pin"
        '
        'ShaBluepinToolStripMenuItem1
        '
        Me.ShaBluepinToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaBluepinToolStripMenuItem1.Image = My.Resources.Resources.bluepin48
        Me.ShaBluepinToolStripMenuItem1.Name = "ShaBluepinToolStripMenuItem1"
        Me.ShaBluepinToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaBluepinToolStripMenuItem1.Tag = "-8"
        Me.ShaBluepinToolStripMenuItem1.Text = "Blue Pin"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(128, 6)
        '
        'ShaRestaurantToolStripMenuItem1
        '
        Me.ShaRestaurantToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaRestaurantToolStripMenuItem1.Image = My.Resources.Resources.restaurant48
        Me.ShaRestaurantToolStripMenuItem1.Name = "ShaRestaurantToolStripMenuItem1"
        Me.ShaRestaurantToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaRestaurantToolStripMenuItem1.Tag = "-9"
        Me.ShaRestaurantToolStripMenuItem1.Text = "Restaurant"
        '
        'ShaGolfToolStripMenuItem1
        '
        Me.ShaGolfToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaGolfToolStripMenuItem1.Image = My.Resources.Resources.golf48
        Me.ShaGolfToolStripMenuItem1.Name = "ShaGolfToolStripMenuItem1"
        Me.ShaGolfToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaGolfToolStripMenuItem1.Tag = "-10"
        Me.ShaGolfToolStripMenuItem1.Text = "Golf"
        '
        'ShaCoffeeToolStripMenuItem1
        '
        Me.ShaCoffeeToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaCoffeeToolStripMenuItem1.Image = My.Resources.Resources.coffee48
        Me.ShaCoffeeToolStripMenuItem1.Name = "ShaCoffeeToolStripMenuItem1"
        Me.ShaCoffeeToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaCoffeeToolStripMenuItem1.Tag = "-11"
        Me.ShaCoffeeToolStripMenuItem1.Text = "Coffee"
        '
        'ShaHospitalToolStripMenuItem1
        '
        Me.ShaHospitalToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ShaHospitalToolStripMenuItem1.Image = My.Resources.Resources.hospital49
        Me.ShaHospitalToolStripMenuItem1.Name = "ShaHospitalToolStripMenuItem1"
        Me.ShaHospitalToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.ShaHospitalToolStripMenuItem1.Tag = "-12"
        Me.ShaHospitalToolStripMenuItem1.Text = "Hospital"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.BackColor = System.Drawing.Color.LightBlue
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(579, 533)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Google Maps"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReddotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YellowdotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreendotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueDotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RedpinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YellowpinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenpinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BluepinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestaurantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GolfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoffeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HospitalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShadowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaReddotToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaYellowdotToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaGreendotToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaBluedotToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShaRedpinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaYellowpinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaGreenpinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaBluepinToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaRestaurantToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShaGolfToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaCoffeeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShaHospitalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeDotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenArrowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents shaOrangeDotToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents shaSunToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents shaGreenArrowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedStarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents shaRedStarToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents previewToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

End Class
