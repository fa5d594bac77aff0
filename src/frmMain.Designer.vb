<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.lb_PeopleInBuilding = New System.Windows.Forms.ListBox
		Me.lb_People = New System.Windows.Forms.ListBox
		Me.cb_Weapons = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.btn_Equip = New System.Windows.Forms.Button
		Me.btn_Unequip = New System.Windows.Forms.Button
		Me.btn_MoveBack = New System.Windows.Forms.Button
		Me.Church = New System.Windows.Forms.RadioButton
		Me.pn_Property = New System.Windows.Forms.Panel
		Me.btn_AddSurvivor = New System.Windows.Forms.Button
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.lbl_LastAttack = New System.Windows.Forms.Label
		Me.flp_Supplies = New System.Windows.Forms.FlowLayoutPanel
		Me.Panel9 = New System.Windows.Forms.Panel
		Me.Label5 = New System.Windows.Forms.Label
		Me.lbl_BarricadeSupply = New System.Windows.Forms.Label
		Me.btn_Reinforce = New System.Windows.Forms.Button
		Me.lbl_Reinforcement = New System.Windows.Forms.Label
		Me.lbl_BuildingName = New System.Windows.Forms.Label
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.btn_Raid = New System.Windows.Forms.Button
		Me.btn_AllOutside = New System.Windows.Forms.Button
		Me.btn_AmmoEmpty = New System.Windows.Forms.Button
		Me.btn_3Load = New System.Windows.Forms.Button
		Me.btn_2Load = New System.Windows.Forms.Button
		Me.btn_1Load = New System.Windows.Forms.Button
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.Panel8 = New System.Windows.Forms.Panel
		Me.flp_Meds = New System.Windows.Forms.FlowLayoutPanel
		Me.Label6 = New System.Windows.Forms.Label
		Me.lbl_MedsSupply = New System.Windows.Forms.Label
		Me.flp_Ammo = New System.Windows.Forms.FlowLayoutPanel
		Me.Panel7 = New System.Windows.Forms.Panel
		Me.Label4 = New System.Windows.Forms.Label
		Me.lbl_AmmoSupply = New System.Windows.Forms.Label
		Me.flp_Water = New System.Windows.Forms.FlowLayoutPanel
		Me.Panel6 = New System.Windows.Forms.Panel
		Me.Label3 = New System.Windows.Forms.Label
		Me.lbl_WaterSupply = New System.Windows.Forms.Label
		Me.btn_NextHour = New System.Windows.Forms.Button
		Me.lbl_HoursLeft = New System.Windows.Forms.Label
		Me.btn_Exit = New System.Windows.Forms.Button
		Me.btn_Help = New System.Windows.Forms.Button
		Me.Panel4 = New System.Windows.Forms.Panel
		Me.btn_Discard = New System.Windows.Forms.Button
		Me.lbl_Status = New System.Windows.Forms.TextBox
		Me.btn_Treat = New System.Windows.Forms.Button
		Me.lbl_PersonName = New System.Windows.Forms.Label
		Me.lbl_Ammo = New System.Windows.Forms.Label
		Me.Panel5 = New System.Windows.Forms.Panel
		Me.lbl_DateTime = New System.Windows.Forms.Label
		Me.lbl_Hour = New System.Windows.Forms.Label
		Me.pn_Property.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.Panel4.SuspendLayout()
		Me.Panel5.SuspendLayout()
		Me.SuspendLayout()
		'
		'lb_PeopleInBuilding
		'
		Me.lb_PeopleInBuilding.DisplayMember = "GetListState"
		Me.lb_PeopleInBuilding.FormattingEnabled = True
		Me.lb_PeopleInBuilding.IntegralHeight = False
		Me.lb_PeopleInBuilding.Location = New System.Drawing.Point(8, 144)
		Me.lb_PeopleInBuilding.Name = "lb_PeopleInBuilding"
		Me.lb_PeopleInBuilding.Size = New System.Drawing.Size(296, 95)
		Me.lb_PeopleInBuilding.TabIndex = 5
		Me.lb_PeopleInBuilding.ValueMember = "GetListState"
		'
		'lb_People
		'
		Me.lb_People.DisplayMember = "GetListState"
		Me.lb_People.FormattingEnabled = True
		Me.lb_People.IntegralHeight = False
		Me.lb_People.Location = New System.Drawing.Point(8, 24)
		Me.lb_People.Name = "lb_People"
		Me.lb_People.Size = New System.Drawing.Size(296, 168)
		Me.lb_People.TabIndex = 6
		Me.lb_People.ValueMember = "GetListState"
		'
		'cb_Weapons
		'
		Me.cb_Weapons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb_Weapons.FormattingEnabled = True
		Me.cb_Weapons.Location = New System.Drawing.Point(8, 80)
		Me.cb_Weapons.Name = "cb_Weapons"
		Me.cb_Weapons.Size = New System.Drawing.Size(216, 21)
		Me.cb_Weapons.TabIndex = 10
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(8, 64)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(47, 13)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Weapon"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(8, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(185, 13)
		Me.Label2.TabIndex = 12
		Me.Label2.Text = "Survivors outside/raiding party"
		'
		'btn_Equip
		'
		Me.btn_Equip.Location = New System.Drawing.Point(72, 104)
		Me.btn_Equip.Name = "btn_Equip"
		Me.btn_Equip.Size = New System.Drawing.Size(152, 24)
		Me.btn_Equip.TabIndex = 15
		Me.btn_Equip.Text = "Equip"
		Me.btn_Equip.UseVisualStyleBackColor = True
		'
		'btn_Unequip
		'
		Me.btn_Unequip.Location = New System.Drawing.Point(72, 128)
		Me.btn_Unequip.Name = "btn_Unequip"
		Me.btn_Unequip.Size = New System.Drawing.Size(152, 24)
		Me.btn_Unequip.TabIndex = 16
		Me.btn_Unequip.Text = "Remove"
		Me.btn_Unequip.UseVisualStyleBackColor = True
		'
		'btn_MoveBack
		'
		Me.btn_MoveBack.Location = New System.Drawing.Point(8, 264)
		Me.btn_MoveBack.Name = "btn_MoveBack"
		Me.btn_MoveBack.Size = New System.Drawing.Size(216, 24)
		Me.btn_MoveBack.TabIndex = 20
		Me.btn_MoveBack.Text = "Assign to raiding party"
		Me.btn_MoveBack.UseVisualStyleBackColor = True
		Me.btn_MoveBack.Visible = False
		'
		'Church
		'
		Me.Church.Appearance = System.Windows.Forms.Appearance.Button
		Me.Church.BackColor = System.Drawing.Color.White
		Me.Church.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Church.Location = New System.Drawing.Point(168, 184)
		Me.Church.Name = "Church"
		Me.Church.Size = New System.Drawing.Size(80, 72)
		Me.Church.TabIndex = 0
		Me.Church.TabStop = True
		Me.Church.Text = "Church"
		Me.Church.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Church.UseVisualStyleBackColor = False
		'
		'pn_Property
		'
		Me.pn_Property.BackColor = System.Drawing.Color.ForestGreen
		Me.pn_Property.Controls.Add(Me.Church)
		Me.pn_Property.Location = New System.Drawing.Point(328, 72)
		Me.pn_Property.Name = "pn_Property"
		Me.pn_Property.Size = New System.Drawing.Size(416, 448)
		Me.pn_Property.TabIndex = 25
		'
		'btn_AddSurvivor
		'
		Me.btn_AddSurvivor.Location = New System.Drawing.Point(8, 240)
		Me.btn_AddSurvivor.Name = "btn_AddSurvivor"
		Me.btn_AddSurvivor.Size = New System.Drawing.Size(216, 24)
		Me.btn_AddSurvivor.TabIndex = 26
		Me.btn_AddSurvivor.Text = "Assign to building"
		Me.btn_AddSurvivor.UseVisualStyleBackColor = True
		Me.btn_AddSurvivor.Visible = False
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.lbl_LastAttack)
		Me.Panel1.Controls.Add(Me.flp_Supplies)
		Me.Panel1.Controls.Add(Me.Panel9)
		Me.Panel1.Controls.Add(Me.Label5)
		Me.Panel1.Controls.Add(Me.lbl_BarricadeSupply)
		Me.Panel1.Controls.Add(Me.btn_Reinforce)
		Me.Panel1.Controls.Add(Me.lb_PeopleInBuilding)
		Me.Panel1.Controls.Add(Me.lbl_Reinforcement)
		Me.Panel1.Controls.Add(Me.lbl_BuildingName)
		Me.Panel1.Location = New System.Drawing.Point(8, 272)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(312, 248)
		Me.Panel1.TabIndex = 27
		'
		'lbl_LastAttack
		'
		Me.lbl_LastAttack.Location = New System.Drawing.Point(152, 8)
		Me.lbl_LastAttack.Name = "lbl_LastAttack"
		Me.lbl_LastAttack.Size = New System.Drawing.Size(152, 16)
		Me.lbl_LastAttack.TabIndex = 28
		Me.lbl_LastAttack.Text = "Days since last attack"
		Me.lbl_LastAttack.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'flp_Supplies
		'
		Me.flp_Supplies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.flp_Supplies.Location = New System.Drawing.Point(8, 64)
		Me.flp_Supplies.Name = "flp_Supplies"
		Me.flp_Supplies.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
		Me.flp_Supplies.Size = New System.Drawing.Size(297, 40)
		Me.flp_Supplies.TabIndex = 45
		'
		'Panel9
		'
		Me.Panel9.BackColor = System.Drawing.Color.Black
		Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel9.Location = New System.Drawing.Point(224, 48)
		Me.Panel9.Name = "Panel9"
		Me.Panel9.Size = New System.Drawing.Size(7, 13)
		Me.Panel9.TabIndex = 46
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(224, 48)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(81, 16)
		Me.Label5.TabIndex = 47
		Me.Label5.Text = "= 5 supplies"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_BarricadeSupply
		'
		Me.lbl_BarricadeSupply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_BarricadeSupply.Location = New System.Drawing.Point(8, 48)
		Me.lbl_BarricadeSupply.Name = "lbl_BarricadeSupply"
		Me.lbl_BarricadeSupply.Size = New System.Drawing.Size(136, 16)
		Me.lbl_BarricadeSupply.TabIndex = 44
		Me.lbl_BarricadeSupply.Text = "Supplies"
		'
		'btn_Reinforce
		'
		Me.btn_Reinforce.Location = New System.Drawing.Point(8, 112)
		Me.btn_Reinforce.Name = "btn_Reinforce"
		Me.btn_Reinforce.Size = New System.Drawing.Size(296, 24)
		Me.btn_Reinforce.TabIndex = 31
		Me.btn_Reinforce.Text = "Reinforce this building (5 pieces)"
		Me.btn_Reinforce.UseVisualStyleBackColor = True
		'
		'lbl_Reinforcement
		'
		Me.lbl_Reinforcement.AutoSize = True
		Me.lbl_Reinforcement.Location = New System.Drawing.Point(8, 24)
		Me.lbl_Reinforcement.Name = "lbl_Reinforcement"
		Me.lbl_Reinforcement.Size = New System.Drawing.Size(60, 13)
		Me.lbl_Reinforcement.TabIndex = 29
		Me.lbl_Reinforcement.Text = "Barricading"
		'
		'lbl_BuildingName
		'
		Me.lbl_BuildingName.AutoSize = True
		Me.lbl_BuildingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_BuildingName.Location = New System.Drawing.Point(8, 8)
		Me.lbl_BuildingName.Name = "lbl_BuildingName"
		Me.lbl_BuildingName.Size = New System.Drawing.Size(51, 13)
		Me.lbl_BuildingName.TabIndex = 27
		Me.lbl_BuildingName.Text = "Label10"
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel2.Controls.Add(Me.lb_People)
		Me.Panel2.Controls.Add(Me.btn_Raid)
		Me.Panel2.Controls.Add(Me.Label2)
		Me.Panel2.Controls.Add(Me.btn_AllOutside)
		Me.Panel2.Location = New System.Drawing.Point(8, 8)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(312, 256)
		Me.Panel2.TabIndex = 28
		'
		'btn_Raid
		'
		Me.btn_Raid.Location = New System.Drawing.Point(7, 199)
		Me.btn_Raid.Name = "btn_Raid"
		Me.btn_Raid.Size = New System.Drawing.Size(297, 24)
		Me.btn_Raid.TabIndex = 1
		Me.btn_Raid.Text = "Organise raiding party"
		Me.btn_Raid.UseVisualStyleBackColor = True
		'
		'btn_AllOutside
		'
		Me.btn_AllOutside.Location = New System.Drawing.Point(8, 224)
		Me.btn_AllOutside.Name = "btn_AllOutside"
		Me.btn_AllOutside.Size = New System.Drawing.Size(296, 24)
		Me.btn_AllOutside.TabIndex = 34
		Me.btn_AllOutside.Text = "Assign all survivors to raiding party"
		Me.btn_AllOutside.UseVisualStyleBackColor = True
		'
		'btn_AmmoEmpty
		'
		Me.btn_AmmoEmpty.Location = New System.Drawing.Point(8, 184)
		Me.btn_AmmoEmpty.Name = "btn_AmmoEmpty"
		Me.btn_AmmoEmpty.Size = New System.Drawing.Size(48, 24)
		Me.btn_AmmoEmpty.TabIndex = 32
		Me.btn_AmmoEmpty.Tag = "0"
		Me.btn_AmmoEmpty.Text = "Empty"
		Me.btn_AmmoEmpty.UseVisualStyleBackColor = True
		'
		'btn_3Load
		'
		Me.btn_3Load.Location = New System.Drawing.Point(168, 184)
		Me.btn_3Load.Name = "btn_3Load"
		Me.btn_3Load.Size = New System.Drawing.Size(56, 24)
		Me.btn_3Load.TabIndex = 31
		Me.btn_3Load.Tag = "3"
		Me.btn_3Load.Text = "Max"
		Me.btn_3Load.UseVisualStyleBackColor = True
		'
		'btn_2Load
		'
		Me.btn_2Load.Location = New System.Drawing.Point(112, 184)
		Me.btn_2Load.Name = "btn_2Load"
		Me.btn_2Load.Size = New System.Drawing.Size(56, 24)
		Me.btn_2Load.TabIndex = 30
		Me.btn_2Load.Tag = "2"
		Me.btn_2Load.Text = "2 boxes"
		Me.btn_2Load.UseVisualStyleBackColor = True
		'
		'btn_1Load
		'
		Me.btn_1Load.Location = New System.Drawing.Point(56, 184)
		Me.btn_1Load.Name = "btn_1Load"
		Me.btn_1Load.Size = New System.Drawing.Size(56, 24)
		Me.btn_1Load.TabIndex = 28
		Me.btn_1Load.Tag = "1"
		Me.btn_1Load.Text = "1 box"
		Me.btn_1Load.UseVisualStyleBackColor = True
		'
		'Panel3
		'
		Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel3.Controls.Add(Me.Panel8)
		Me.Panel3.Controls.Add(Me.flp_Meds)
		Me.Panel3.Controls.Add(Me.Label6)
		Me.Panel3.Controls.Add(Me.lbl_MedsSupply)
		Me.Panel3.Controls.Add(Me.flp_Ammo)
		Me.Panel3.Controls.Add(Me.Panel7)
		Me.Panel3.Controls.Add(Me.Label4)
		Me.Panel3.Controls.Add(Me.lbl_AmmoSupply)
		Me.Panel3.Controls.Add(Me.flp_Water)
		Me.Panel3.Controls.Add(Me.Panel6)
		Me.Panel3.Controls.Add(Me.Label3)
		Me.Panel3.Controls.Add(Me.lbl_WaterSupply)
		Me.Panel3.Location = New System.Drawing.Point(752, 232)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(232, 240)
		Me.Panel3.TabIndex = 29
		'
		'Panel8
		'
		Me.Panel8.BackColor = System.Drawing.Color.Red
		Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel8.Location = New System.Drawing.Point(164, 13)
		Me.Panel8.Name = "Panel8"
		Me.Panel8.Size = New System.Drawing.Size(7, 7)
		Me.Panel8.TabIndex = 43
		'
		'flp_Meds
		'
		Me.flp_Meds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.flp_Meds.Location = New System.Drawing.Point(7, 25)
		Me.flp_Meds.Name = "flp_Meds"
		Me.flp_Meds.Padding = New System.Windows.Forms.Padding(2, 1, 0, 0)
		Me.flp_Meds.Size = New System.Drawing.Size(216, 31)
		Me.flp_Meds.TabIndex = 45
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(160, 9)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(65, 16)
		Me.Label6.TabIndex = 46
		Me.Label6.Text = "= 2 kits"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_MedsSupply
		'
		Me.lbl_MedsSupply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_MedsSupply.Location = New System.Drawing.Point(8, 9)
		Me.lbl_MedsSupply.Name = "lbl_MedsSupply"
		Me.lbl_MedsSupply.Size = New System.Drawing.Size(136, 16)
		Me.lbl_MedsSupply.TabIndex = 44
		Me.lbl_MedsSupply.Text = "Medicine"
		'
		'flp_Ammo
		'
		Me.flp_Ammo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.flp_Ammo.Location = New System.Drawing.Point(7, 80)
		Me.flp_Ammo.Name = "flp_Ammo"
		Me.flp_Ammo.Padding = New System.Windows.Forms.Padding(2, 2, 0, 0)
		Me.flp_Ammo.Size = New System.Drawing.Size(216, 63)
		Me.flp_Ammo.TabIndex = 41
		'
		'Panel7
		'
		Me.Panel7.BackColor = System.Drawing.Color.Gold
		Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel7.Location = New System.Drawing.Point(152, 64)
		Me.Panel7.Name = "Panel7"
		Me.Panel7.Size = New System.Drawing.Size(7, 13)
		Me.Panel7.TabIndex = 42
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(160, 64)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(65, 16)
		Me.Label4.TabIndex = 43
		Me.Label4.Text = "= 3 boxes"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_AmmoSupply
		'
		Me.lbl_AmmoSupply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_AmmoSupply.Location = New System.Drawing.Point(8, 64)
		Me.lbl_AmmoSupply.Name = "lbl_AmmoSupply"
		Me.lbl_AmmoSupply.Size = New System.Drawing.Size(136, 16)
		Me.lbl_AmmoSupply.TabIndex = 40
		Me.lbl_AmmoSupply.Text = "Ammunition"
		'
		'flp_Water
		'
		Me.flp_Water.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.flp_Water.Location = New System.Drawing.Point(8, 168)
		Me.flp_Water.Name = "flp_Water"
		Me.flp_Water.Padding = New System.Windows.Forms.Padding(2, 2, 0, 0)
		Me.flp_Water.Size = New System.Drawing.Size(216, 63)
		Me.flp_Water.TabIndex = 37
		'
		'Panel6
		'
		Me.Panel6.BackColor = System.Drawing.Color.RoyalBlue
		Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel6.Location = New System.Drawing.Point(152, 152)
		Me.Panel6.Name = "Panel6"
		Me.Panel6.Size = New System.Drawing.Size(7, 13)
		Me.Panel6.TabIndex = 38
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(160, 152)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(65, 16)
		Me.Label3.TabIndex = 39
		Me.Label3.Text = "= 4 hours"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_WaterSupply
		'
		Me.lbl_WaterSupply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_WaterSupply.Location = New System.Drawing.Point(8, 152)
		Me.lbl_WaterSupply.Name = "lbl_WaterSupply"
		Me.lbl_WaterSupply.Size = New System.Drawing.Size(136, 16)
		Me.lbl_WaterSupply.TabIndex = 36
		Me.lbl_WaterSupply.Text = "Water"
		'
		'btn_NextHour
		'
		Me.btn_NextHour.Location = New System.Drawing.Point(328, 40)
		Me.btn_NextHour.Name = "btn_NextHour"
		Me.btn_NextHour.Size = New System.Drawing.Size(416, 24)
		Me.btn_NextHour.TabIndex = 0
		Me.btn_NextHour.Text = "Advance one hour"
		Me.btn_NextHour.UseVisualStyleBackColor = True
		'
		'lbl_HoursLeft
		'
		Me.lbl_HoursLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lbl_HoursLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbl_HoursLeft.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_HoursLeft.Location = New System.Drawing.Point(600, 8)
		Me.lbl_HoursLeft.Name = "lbl_HoursLeft"
		Me.lbl_HoursLeft.Size = New System.Drawing.Size(144, 24)
		Me.lbl_HoursLeft.TabIndex = 29
		Me.lbl_HoursLeft.Text = "hours left"
		Me.lbl_HoursLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'btn_Exit
		'
		Me.btn_Exit.Location = New System.Drawing.Point(120, 8)
		Me.btn_Exit.Name = "btn_Exit"
		Me.btn_Exit.Size = New System.Drawing.Size(104, 24)
		Me.btn_Exit.TabIndex = 3
		Me.btn_Exit.Text = "Exit"
		Me.btn_Exit.UseVisualStyleBackColor = True
		'
		'btn_Help
		'
		Me.btn_Help.Location = New System.Drawing.Point(8, 8)
		Me.btn_Help.Name = "btn_Help"
		Me.btn_Help.Size = New System.Drawing.Size(104, 24)
		Me.btn_Help.TabIndex = 2
		Me.btn_Help.Text = "Help"
		Me.btn_Help.UseVisualStyleBackColor = True
		'
		'Panel4
		'
		Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel4.Controls.Add(Me.btn_Discard)
		Me.Panel4.Controls.Add(Me.lbl_Status)
		Me.Panel4.Controls.Add(Me.btn_Treat)
		Me.Panel4.Controls.Add(Me.btn_MoveBack)
		Me.Panel4.Controls.Add(Me.lbl_PersonName)
		Me.Panel4.Controls.Add(Me.btn_AddSurvivor)
		Me.Panel4.Controls.Add(Me.btn_3Load)
		Me.Panel4.Controls.Add(Me.btn_2Load)
		Me.Panel4.Controls.Add(Me.lbl_Ammo)
		Me.Panel4.Controls.Add(Me.btn_AmmoEmpty)
		Me.Panel4.Controls.Add(Me.btn_1Load)
		Me.Panel4.Controls.Add(Me.cb_Weapons)
		Me.Panel4.Controls.Add(Me.Label1)
		Me.Panel4.Controls.Add(Me.btn_Equip)
		Me.Panel4.Controls.Add(Me.btn_Unequip)
		Me.Panel4.Location = New System.Drawing.Point(752, 8)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(232, 216)
		Me.Panel4.TabIndex = 30
		'
		'btn_Discard
		'
		Me.btn_Discard.Location = New System.Drawing.Point(8, 104)
		Me.btn_Discard.Name = "btn_Discard"
		Me.btn_Discard.Size = New System.Drawing.Size(56, 48)
		Me.btn_Discard.TabIndex = 37
		Me.btn_Discard.Text = "Discard"
		Me.btn_Discard.UseVisualStyleBackColor = True
		'
		'lbl_Status
		'
		Me.lbl_Status.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lbl_Status.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lbl_Status.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.lbl_Status.Location = New System.Drawing.Point(9, 24)
		Me.lbl_Status.Multiline = True
		Me.lbl_Status.Name = "lbl_Status"
		Me.lbl_Status.ReadOnly = True
		Me.lbl_Status.Size = New System.Drawing.Size(165, 24)
		Me.lbl_Status.TabIndex = 36
		Me.lbl_Status.Text = "Status: Healthy, Thirsty, Fevered"
		'
		'btn_Treat
		'
		Me.btn_Treat.BackColor = System.Drawing.Color.White
		Me.btn_Treat.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btn_Treat.ForeColor = System.Drawing.Color.Red
		Me.btn_Treat.Location = New System.Drawing.Point(176, 8)
		Me.btn_Treat.Name = "btn_Treat"
		Me.btn_Treat.Size = New System.Drawing.Size(48, 48)
		Me.btn_Treat.TabIndex = 35
		Me.btn_Treat.Text = "+"
		Me.btn_Treat.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.btn_Treat.UseVisualStyleBackColor = False
		'
		'lbl_PersonName
		'
		Me.lbl_PersonName.AutoSize = True
		Me.lbl_PersonName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_PersonName.Location = New System.Drawing.Point(8, 8)
		Me.lbl_PersonName.Name = "lbl_PersonName"
		Me.lbl_PersonName.Size = New System.Drawing.Size(39, 13)
		Me.lbl_PersonName.TabIndex = 33
		Me.lbl_PersonName.Text = "Name"
		'
		'lbl_Ammo
		'
		Me.lbl_Ammo.AutoSize = True
		Me.lbl_Ammo.Location = New System.Drawing.Point(8, 168)
		Me.lbl_Ammo.Name = "lbl_Ammo"
		Me.lbl_Ammo.Size = New System.Drawing.Size(101, 13)
		Me.lbl_Ammo.TabIndex = 19
		Me.lbl_Ammo.Text = "Ammunition loadout"
		'
		'Panel5
		'
		Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel5.Controls.Add(Me.btn_Help)
		Me.Panel5.Controls.Add(Me.btn_Exit)
		Me.Panel5.Location = New System.Drawing.Point(752, 480)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(232, 40)
		Me.Panel5.TabIndex = 31
		'
		'lbl_DateTime
		'
		Me.lbl_DateTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lbl_DateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbl_DateTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_DateTime.Location = New System.Drawing.Point(329, 8)
		Me.lbl_DateTime.Name = "lbl_DateTime"
		Me.lbl_DateTime.Size = New System.Drawing.Size(143, 24)
		Me.lbl_DateTime.TabIndex = 36
		Me.lbl_DateTime.Text = "6:00AM"
		Me.lbl_DateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbl_Hour
		'
		Me.lbl_Hour.BackColor = System.Drawing.Color.Yellow
		Me.lbl_Hour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbl_Hour.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Hour.ForeColor = System.Drawing.Color.DarkBlue
		Me.lbl_Hour.Location = New System.Drawing.Point(480, 8)
		Me.lbl_Hour.Name = "lbl_Hour"
		Me.lbl_Hour.Size = New System.Drawing.Size(112, 24)
		Me.lbl_Hour.TabIndex = 37
		Me.lbl_Hour.Text = "6:00AM"
		Me.lbl_Hour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Gray
		Me.ClientSize = New System.Drawing.Size(994, 528)
		Me.Controls.Add(Me.lbl_Hour)
		Me.Controls.Add(Me.lbl_DateTime)
		Me.Controls.Add(Me.btn_NextHour)
		Me.Controls.Add(Me.Panel5)
		Me.Controls.Add(Me.Panel4)
		Me.Controls.Add(Me.lbl_HoursLeft)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Panel3)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.pn_Property)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmMain"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Zafehouse V1.8"
		Me.pn_Property.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.Panel3.ResumeLayout(False)
		Me.Panel4.ResumeLayout(False)
		Me.Panel4.PerformLayout()
		Me.Panel5.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents lb_PeopleInBuilding As System.Windows.Forms.ListBox
    Friend WithEvents lb_People As System.Windows.Forms.ListBox
    Friend WithEvents cb_Weapons As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Equip As System.Windows.Forms.Button
    Friend WithEvents btn_Unequip As System.Windows.Forms.Button
    Friend WithEvents btn_MoveBack As System.Windows.Forms.Button
    Friend WithEvents Church As System.Windows.Forms.RadioButton
    Friend WithEvents pn_Property As System.Windows.Forms.Panel
    Friend WithEvents btn_AddSurvivor As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl_BuildingName As System.Windows.Forms.Label
    Friend WithEvents lbl_LastAttack As System.Windows.Forms.Label
    Friend WithEvents lbl_Reinforcement As System.Windows.Forms.Label
    Friend WithEvents btn_NextHour As System.Windows.Forms.Button
    Friend WithEvents btn_Raid As System.Windows.Forms.Button
    Friend WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Reinforce As System.Windows.Forms.Button
    Friend WithEvents lbl_HoursLeft As System.Windows.Forms.Label
    Friend WithEvents btn_3Load As System.Windows.Forms.Button
    Friend WithEvents btn_2Load As System.Windows.Forms.Button
    Friend WithEvents btn_1Load As System.Windows.Forms.Button
    Friend WithEvents btn_AmmoEmpty As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbl_PersonName As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btn_AllOutside As System.Windows.Forms.Button
    Friend WithEvents btn_Treat As System.Windows.Forms.Button
    Friend WithEvents lbl_Status As System.Windows.Forms.TextBox
    Friend WithEvents btn_Discard As System.Windows.Forms.Button
    Friend WithEvents lbl_DateTime As System.Windows.Forms.Label
    Friend WithEvents lbl_Hour As System.Windows.Forms.Label
    Friend WithEvents flp_Water As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lbl_WaterSupply As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents flp_Ammo As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_AmmoSupply As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents flp_Meds As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_MedsSupply As System.Windows.Forms.Label
    Friend WithEvents lbl_Ammo As System.Windows.Forms.Label
    Friend WithEvents flp_Supplies As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_BarricadeSupply As System.Windows.Forms.Label

End Class
