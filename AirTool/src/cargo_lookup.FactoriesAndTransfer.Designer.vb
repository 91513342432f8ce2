Partial Class cargo_lookup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeFactoriesAndTransfer()
        '
        'Resources_airports
        '
        Me.Resources_airports.TabIndex = 1
        Me.Resources_airports.Text = "Resources"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Teal
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button5.Location = New System.Drawing.Point(611, 284)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(117, 38)
        Me.Button5.TabIndex = 309
        Me.Button5.Text = "Fly Empty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AAA>AAAA"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Guna2HtmlLabel22
        '
        Me.Guna2HtmlLabel22.AutoSize = False
        Me.Guna2HtmlLabel22.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel22.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel22.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel22.Location = New System.Drawing.Point(3, 144)
        Me.Guna2HtmlLabel22.Name = "Guna2HtmlLabel22"
        Me.Guna2HtmlLabel22.Size = New System.Drawing.Size(300, 20)
        Me.Guna2HtmlLabel22.TabIndex = 308
        Me.Guna2HtmlLabel22.Text = "Your departure is <departure>"
        Me.Guna2HtmlLabel22.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.CustomBackground = True
        Me.MetroLabel4.CustomForeColor = True
        Me.MetroLabel4.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel4.ForeColor = System.Drawing.Color.White
        Me.MetroLabel4.Location = New System.Drawing.Point(450, 153)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(107, 15)
        Me.MetroLabel4.Style = MetroFramework.MetroColorStyle.Black
        Me.MetroLabel4.TabIndex = 134
        Me.MetroLabel4.Text = "<- Select Departure"
        Me.MetroLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MetroLabel4.Theme = MetroFramework.MetroThemeStyle.Light
        '
        'factory_locations
        '
        Me.factory_locations.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.factory_locations.Controls.Add(Me.Panel3)
        Me.factory_locations.Controls.Add(Me.Guna2HtmlLabel17)
        Me.factory_locations.Controls.Add(Me.ListView1)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton37)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton40)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton41)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton42)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton43)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton45)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton48)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton49)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton50)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton51)
        Me.factory_locations.Controls.Add(Me.Guna2TileButton52)
        Me.factory_locations.Controls.Add(Me.Button4)
        Me.factory_locations.Controls.Add(Me.Button3)
        Me.factory_locations.Controls.Add(Me.ListView3)
        Me.factory_locations.Controls.Add(Me.Guna2HtmlLabel4)
        Me.factory_locations.Location = New System.Drawing.Point(4, 24)
        Me.factory_locations.Name = "factory_locations"
        Me.factory_locations.Size = New System.Drawing.Size(1118, 329)
        Me.factory_locations.TabIndex = 2
        Me.factory_locations.Text = "Factories"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ComboBox2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.req_rubber)
        Me.Panel3.Controls.Add(Me.req_goods)
        Me.Panel3.Controls.Add(Me.req_wood)
        Me.Panel3.Controls.Add(Me.PictureBox6)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.req_consumables)
        Me.Panel3.Controls.Add(Me.req_metals)
        Me.Panel3.Controls.Add(Me.req_chips)
        Me.Panel3.Controls.Add(Me.req_silicone)
        Me.Panel3.Controls.Add(Me.PictureBox7)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Guna2HtmlLabel19)
        Me.Panel3.Controls.Add(Me.Guna2Button4)
        Me.Panel3.Controls.Add(Me.ListView2)
        Me.Panel3.Controls.Add(Me.Guna2HtmlLabel18)
        Me.Panel3.Controls.Add(Me.Guna2Button3)
        Me.Panel3.Location = New System.Drawing.Point(4, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1096, 308)
        Me.Panel3.TabIndex = 355
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.Transparent
        Me.ComboBox2.BorderColor = System.Drawing.Color.Gray
        Me.ComboBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FillColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.ComboBox2.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBox2.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ComboBox2.ForeColor = System.Drawing.Color.White
        Me.ComboBox2.HoverState.FillColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.ComboBox2.ItemHeight = 30
        Me.ComboBox2.Items.AddRange(New Object() {"computer chips", "consumables", "engine", "furniture", "goods", "luxury", "medical", "seats", "tyre"})
        Me.ComboBox2.Location = New System.Drawing.Point(93, 26)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(180, 36)
        Me.ComboBox2.Style = Guna.UI2.WinForms.Enums.TextBoxStyle.Material
        Me.ComboBox2.TabIndex = 340
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(425, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(609, 31)
        Me.Label1.TabIndex = 338
        Me.Label1.Text = "Required Resources for production"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'req_rubber
        '
        Me.req_rubber.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_rubber.ForeColor = System.Drawing.Color.White
        Me.req_rubber.Location = New System.Drawing.Point(706, 174)
        Me.req_rubber.Name = "req_rubber"
        Me.req_rubber.Size = New System.Drawing.Size(51, 31)
        Me.req_rubber.TabIndex = 337
        Me.req_rubber.Text = "00"
        Me.req_rubber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'req_goods
        '
        Me.req_goods.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_goods.ForeColor = System.Drawing.Color.White
        Me.req_goods.Location = New System.Drawing.Point(984, 174)
        Me.req_goods.Name = "req_goods"
        Me.req_goods.Size = New System.Drawing.Size(50, 31)
        Me.req_goods.TabIndex = 336
        Me.req_goods.Text = "00"
        Me.req_goods.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'req_wood
        '
        Me.req_wood.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_wood.ForeColor = System.Drawing.Color.White
        Me.req_wood.Location = New System.Drawing.Point(518, 174)
        Me.req_wood.Name = "req_wood"
        Me.req_wood.Size = New System.Drawing.Size(50, 31)
        Me.req_wood.TabIndex = 335
        Me.req_wood.Text = "00"
        Me.req_wood.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.rubber
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Location = New System.Drawing.Point(704, 119)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox6.TabIndex = 334
        Me.PictureBox6.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.metal
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(611, 119)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.TabIndex = 333
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.goods
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(983, 119)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 332
        Me.PictureBox2.TabStop = False
        '
        'req_consumables
        '
        Me.req_consumables.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_consumables.ForeColor = System.Drawing.Color.White
        Me.req_consumables.Location = New System.Drawing.Point(797, 174)
        Me.req_consumables.Name = "req_consumables"
        Me.req_consumables.Size = New System.Drawing.Size(50, 31)
        Me.req_consumables.TabIndex = 331
        Me.req_consumables.Text = "00"
        Me.req_consumables.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'req_metals
        '
        Me.req_metals.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_metals.ForeColor = System.Drawing.Color.White
        Me.req_metals.Location = New System.Drawing.Point(612, 174)
        Me.req_metals.Name = "req_metals"
        Me.req_metals.Size = New System.Drawing.Size(50, 31)
        Me.req_metals.TabIndex = 330
        Me.req_metals.Text = "00"
        Me.req_metals.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'req_chips
        '
        Me.req_chips.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_chips.ForeColor = System.Drawing.Color.White
        Me.req_chips.Location = New System.Drawing.Point(891, 174)
        Me.req_chips.Name = "req_chips"
        Me.req_chips.Size = New System.Drawing.Size(50, 31)
        Me.req_chips.TabIndex = 329
        Me.req_chips.Text = "00"
        Me.req_chips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'req_silicone
        '
        Me.req_silicone.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.req_silicone.ForeColor = System.Drawing.Color.White
        Me.req_silicone.Location = New System.Drawing.Point(425, 174)
        Me.req_silicone.Name = "req_silicone"
        Me.req_silicone.Size = New System.Drawing.Size(50, 31)
        Me.req_silicone.TabIndex = 328
        Me.req_silicone.Text = "00"
        Me.req_silicone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = My.Resources.Resources.consumables
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(797, 119)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox7.TabIndex = 327
        Me.PictureBox7.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.wood
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Location = New System.Drawing.Point(518, 119)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox5.TabIndex = 326
        Me.PictureBox5.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.computer_chips
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(890, 119)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox3.TabIndex = 325
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.silicone
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(425, 119)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.TabIndex = 324
        Me.PictureBox1.TabStop = False
        '
        'Guna2HtmlLabel19
        '
        Me.Guna2HtmlLabel19.AutoSize = False
        Me.Guna2HtmlLabel19.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel19.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel19.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel19.Location = New System.Drawing.Point(3, 36)
        Me.Guna2HtmlLabel19.Name = "Guna2HtmlLabel19"
        Me.Guna2HtmlLabel19.Size = New System.Drawing.Size(84, 20)
        Me.Guna2HtmlLabel19.TabIndex = 323
        Me.Guna2HtmlLabel19.Text = "Production:"
        Me.Guna2HtmlLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Guna2Button4
        '
        Me.Guna2Button4.Animated = True
        Me.Guna2Button4.AutoRoundedCorners = True
        Me.Guna2Button4.BorderRadius = 17
        Me.Guna2Button4.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button4.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button4.ForeColor = System.Drawing.Color.White
        Me.Guna2Button4.Location = New System.Drawing.Point(279, 26)
        Me.Guna2Button4.Name = "Guna2Button4"
        Me.Guna2Button4.Size = New System.Drawing.Size(90, 36)
        Me.Guna2Button4.TabIndex = 322
        Me.Guna2Button4.Text = "Search"
        '
        'ListView2
        '
        Me.ListView2.BackColor = System.Drawing.SystemColors.InfoText
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader26, Me.factoryname, Me.ColumnHeader27, Me.fac_consumables, Me.chips, Me.fac_goods, Me.fac_med, Me.fac_luxury, Me.fac_furniture, Me.fac_tyres, Me.fac_aviation, Me.fac_seats, Me.ColumnHeader28})
        Me.ListView2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.ForeColor = System.Drawing.Color.Yellow
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(11, 80)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(358, 225)
        Me.ListView2.TabIndex = 319
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "ID"
        Me.ColumnHeader26.Width = 0
        '
        'factoryname
        '
        Me.factoryname.Text = "Name"
        Me.factoryname.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.factoryname.Width = 250
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "ICAO"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader27.Width = 70
        '
        'fac_consumables
        '
        Me.fac_consumables.Text = "Consu"
        Me.fac_consumables.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_consumables.Width = 0
        '
        'chips
        '
        Me.chips.Text = "Chips"
        Me.chips.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chips.Width = 0
        '
        'fac_goods
        '
        Me.fac_goods.Text = "Goods"
        Me.fac_goods.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_goods.Width = 0
        '
        'fac_med
        '
        Me.fac_med.Text = "Medical"
        Me.fac_med.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_med.Width = 0
        '
        'fac_luxury
        '
        Me.fac_luxury.Text = "Luxury"
        Me.fac_luxury.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_luxury.Width = 0
        '
        'fac_furniture
        '
        Me.fac_furniture.Text = "Furni"
        Me.fac_furniture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_furniture.Width = 0
        '
        'fac_tyres
        '
        Me.fac_tyres.Text = "Tyres"
        Me.fac_tyres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_tyres.Width = 0
        '
        'fac_aviation
        '
        Me.fac_aviation.Text = "Avionics"
        Me.fac_aviation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_aviation.Width = 0
        '
        'fac_seats
        '
        Me.fac_seats.DisplayIndex = 12
        Me.fac_seats.Text = "Seats"
        Me.fac_seats.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.fac_seats.Width = 0
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.DisplayIndex = 11
        Me.ColumnHeader28.Text = "Engines"
        Me.ColumnHeader28.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader28.Width = 0
        '
        'Guna2HtmlLabel18
        '
        Me.Guna2HtmlLabel18.AutoSize = False
        Me.Guna2HtmlLabel18.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel18.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel18.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel18.Location = New System.Drawing.Point(774, 225)
        Me.Guna2HtmlLabel18.Name = "Guna2HtmlLabel18"
        Me.Guna2HtmlLabel18.Size = New System.Drawing.Size(312, 20)
        Me.Guna2HtmlLabel18.TabIndex = 309
        Me.Guna2HtmlLabel18.Text = "Interactive map is available on our website"
        Me.Guna2HtmlLabel18.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Guna2Button3
        '
        Me.Guna2Button3.Animated = True
        Me.Guna2Button3.AutoRoundedCorners = True
        Me.Guna2Button3.BorderRadius = 16
        Me.Guna2Button3.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button3.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button3.ForeColor = System.Drawing.Color.White
        Me.Guna2Button3.Location = New System.Drawing.Point(846, 251)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(180, 35)
        Me.Guna2Button3.TabIndex = 5
        Me.Guna2Button3.Text = "View in Browser"
        '
        'Guna2HtmlLabel17
        '
        Me.Guna2HtmlLabel17.AutoSize = False
        Me.Guna2HtmlLabel17.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel17.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel17.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel17.Location = New System.Drawing.Point(671, 9)
        Me.Guna2HtmlLabel17.Name = "Guna2HtmlLabel17"
        Me.Guna2HtmlLabel17.Size = New System.Drawing.Size(365, 20)
        Me.Guna2HtmlLabel17.TabIndex = 354
        Me.Guna2HtmlLabel17.Text = "Locations of raw materials"
        Me.Guna2HtmlLabel17.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.InfoText
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.mineID, Me.mineicao, Me.mine_silicone, Me.mine_metal, Me.mine_seafood, Me.Mine_wood, Me.Mine_rubber})
        Me.ListView1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Yellow
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(671, 66)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(365, 174)
        Me.ListView1.TabIndex = 353
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'mineID
        '
        Me.mineID.Text = "ID"
        Me.mineID.Width = 0
        '
        'mineicao
        '
        Me.mineicao.Text = "Location"
        Me.mineicao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mineicao.Width = 100
        '
        'mine_silicone
        '
        Me.mine_silicone.Text = "S"
        Me.mine_silicone.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mine_silicone.Width = 50
        '
        'mine_metal
        '
        Me.mine_metal.Text = "M"
        Me.mine_metal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mine_metal.Width = 50
        '
        'mine_seafood
        '
        Me.mine_seafood.Text = "SF"
        Me.mine_seafood.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mine_seafood.Width = 50
        '
        'Mine_wood
        '
        Me.Mine_wood.Text = "W"
        Me.Mine_wood.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Mine_wood.Width = 50
        '
        'Mine_rubber
        '
        Me.Mine_rubber.Text = "R"
        Me.Mine_rubber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Mine_rubber.Width = 50
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Teal
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button4.Location = New System.Drawing.Point(889, 246)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(147, 23)
        Me.Button4.TabIndex = 334
        Me.Button4.Text = "Pick Up Cargo"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Teal
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button3.Location = New System.Drawing.Point(251, 240)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(172, 23)
        Me.Button3.TabIndex = 333
        Me.Button3.Text = "Deliver Cargo"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.SystemColors.InfoText
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Factory_id, Me.type_of_factory, Me.factory_icao, Me.f_consu, Me.f_chips, Me.f_goods, Me.f_med_tech, Me.f_luxury, Me.f_furniture, Me.f_tyres, Me.f_rubber, Me.f_avionics, Me.f_engines, Me.f_seats})
        Me.ListView3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.ListView3.ForeColor = System.Drawing.Color.Yellow
        Me.ListView3.FullRowSelect = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(248, 66)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(175, 168)
        Me.ListView3.TabIndex = 309
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'Factory_id
        '
        Me.Factory_id.Text = "id"
        Me.Factory_id.Width = 0
        '
        'type_of_factory
        '
        Me.type_of_factory.Text = "factory name"
        Me.type_of_factory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.type_of_factory.Width = 100
        '
        'factory_icao
        '
        Me.factory_icao.Text = "Location"
        Me.factory_icao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.factory_icao.Width = 70
        '
        'f_consu
        '
        Me.f_consu.Text = "Con"
        Me.f_consu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_consu.Width = 0
        '
        'f_chips
        '
        Me.f_chips.Text = "Chip"
        Me.f_chips.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_chips.Width = 0
        '
        'f_goods
        '
        Me.f_goods.Text = "Goods"
        Me.f_goods.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_goods.Width = 0
        '
        'f_med_tech
        '
        Me.f_med_tech.Text = "Med"
        Me.f_med_tech.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_med_tech.Width = 0
        '
        'f_luxury
        '
        Me.f_luxury.Text = "Lux"
        Me.f_luxury.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_luxury.Width = 0
        '
        'f_furniture
        '
        Me.f_furniture.Text = "Fur"
        Me.f_furniture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_furniture.Width = 0
        '
        'f_tyres
        '
        Me.f_tyres.Text = "Tyres"
        Me.f_tyres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_tyres.Width = 0
        '
        'f_rubber
        '
        Me.f_rubber.Text = "Lx"
        Me.f_rubber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_rubber.Width = 0
        '
        'f_avionics
        '
        Me.f_avionics.Text = "Avio"
        Me.f_avionics.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_avionics.Width = 0
        '
        'f_engines
        '
        Me.f_engines.Text = "Eng"
        Me.f_engines.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_engines.Width = 0
        '
        'f_seats
        '
        Me.f_seats.Text = "Seats"
        Me.f_seats.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.f_seats.Width = 0
        '
        'Guna2HtmlLabel4
        '
        Me.Guna2HtmlLabel4.AutoSize = False
        Me.Guna2HtmlLabel4.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel4.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel4.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel4.Location = New System.Drawing.Point(25, 9)
        Me.Guna2HtmlLabel4.Name = "Guna2HtmlLabel4"
        Me.Guna2HtmlLabel4.Size = New System.Drawing.Size(564, 20)
        Me.Guna2HtmlLabel4.TabIndex = 308
        Me.Guna2HtmlLabel4.Text = "List Of Factories and Productions"
        Me.Guna2HtmlLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'transferWindow
        '
        Me.transferWindow.Controls.Add(Me.Guna2Button5)
        Me.transferWindow.Controls.Add(Me.transfer_time)
        Me.transferWindow.Controls.Add(Me.Label7)
        Me.transferWindow.Controls.Add(Me.transfer_cost)
        Me.transferWindow.Controls.Add(Me.transfer_destination)
        Me.transferWindow.Controls.Add(Me.transfer_origin)
        Me.transferWindow.Controls.Add(Me.Guna2Button2)
        Me.transferWindow.Controls.Add(Me.Guna2Button1)
        Me.transferWindow.Controls.Add(Me.Label6)
        Me.transferWindow.Controls.Add(Me.Label5)
        Me.transferWindow.Controls.Add(Me.Label4)
        Me.transferWindow.Controls.Add(Me.Panel5)
        Me.transferWindow.Location = New System.Drawing.Point(655, 96)
        Me.transferWindow.Name = "transferWindow"
        Me.transferWindow.Size = New System.Drawing.Size(442, 188)
        Me.transferWindow.TabIndex = 130
        Me.transferWindow.Visible = False
        '
        'transfer_time
        '
        Me.transfer_time.BackColor = System.Drawing.Color.Transparent
        Me.transfer_time.ForeColor = System.Drawing.Color.White
        Me.transfer_time.Location = New System.Drawing.Point(337, 87)
        Me.transfer_time.Name = "transfer_time"
        Me.transfer_time.Size = New System.Drawing.Size(31, 15)
        Me.transfer_time.TabIndex = 10
        Me.transfer_time.Text = "AAAA"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(240, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Transfer Time:"
        '
        'transfer_cost
        '
        Me.transfer_cost.BackColor = System.Drawing.Color.Transparent
        Me.transfer_cost.ForeColor = System.Drawing.Color.White
        Me.transfer_cost.Location = New System.Drawing.Point(123, 89)
        Me.transfer_cost.Name = "transfer_cost"
        Me.transfer_cost.Size = New System.Drawing.Size(31, 15)
        Me.transfer_cost.TabIndex = 8
        Me.transfer_cost.Text = "AAAA"
        '
        'transfer_destination
        '
        Me.transfer_destination.BackColor = System.Drawing.Color.Transparent
        Me.transfer_destination.ForeColor = System.Drawing.Color.White
        Me.transfer_destination.Location = New System.Drawing.Point(337, 53)
        Me.transfer_destination.Name = "transfer_destination"
        Me.transfer_destination.Size = New System.Drawing.Size(31, 15)
        Me.transfer_destination.TabIndex = 7
        Me.transfer_destination.Text = "AAAA"
        '
        'transfer_origin
        '
        Me.transfer_origin.BackColor = System.Drawing.Color.Transparent
        Me.transfer_origin.ForeColor = System.Drawing.Color.White
        Me.transfer_origin.Location = New System.Drawing.Point(123, 53)
        Me.transfer_origin.Name = "transfer_origin"
        Me.transfer_origin.Size = New System.Drawing.Size(31, 15)
        Me.transfer_origin.TabIndex = 6
        Me.transfer_origin.Text = "AAAA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(29, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Transfer Cost:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(240, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "New Location:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(14, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Current Location:"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.transfer_title)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(442, 37)
        Me.Panel5.TabIndex = 0
        '
        'transfer_title
        '
        Me.transfer_title.AutoSize = False
        Me.transfer_title.BackColor = System.Drawing.Color.Transparent
        Me.transfer_title.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.transfer_title.ForeColor = System.Drawing.Color.White
        Me.transfer_title.Location = New System.Drawing.Point(3, 10)
        Me.transfer_title.Name = "transfer_title"
        Me.transfer_title.Size = New System.Drawing.Size(434, 19)
        Me.transfer_title.TabIndex = 1
        Me.transfer_title.Text = "Book A Transfer"
        Me.transfer_title.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'departure
        '
        Me.departure.BorderColor = System.Drawing.Color.Gray
        Me.departure.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.departure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.departure.DefaultText = "AAAA"
        Me.departure.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.departure.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.departure.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.departure.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.departure.FillColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.departure.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.departure.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.departure.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.departure.HoverState.FillColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.departure.Location = New System.Drawing.Point(516, 86)
        Me.departure.Name = "departure"
        Me.departure.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.departure.PlaceholderText = ""
        Me.departure.SelectedText = ""
        Me.departure.SelectionStart = 4
        Me.departure.Size = New System.Drawing.Size(59, 36)
        Me.departure.Style = Guna.UI2.WinForms.Enums.TextBoxStyle.Material
        Me.departure.TabIndex = 11
        Me.departure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(9, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(230, 17)
        Me.Label8.TabIndex = 131
        Me.Label8.Text = "Delviered by: <deliver date and time>"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(717, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(374, 17)
        Me.Label9.TabIndex = 132
        Me.Label9.Text = "Server Time: <deliver date and time>"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(23, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(216, 17)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Arriving in: <deliver date and time>"
        Me.Label10.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Guna2HtmlLabel23
        '
        Me.Guna2HtmlLabel23.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel23.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Guna2HtmlLabel23.Location = New System.Drawing.Point(738, 294)
        Me.Guna2HtmlLabel23.Name = "Guna2HtmlLabel23"
        Me.Guna2HtmlLabel23.Size = New System.Drawing.Size(364, 28)
        Me.Guna2HtmlLabel23.TabIndex = 310
        Me.Guna2HtmlLabel23.Text = "Cargo Overhaul is experimental and will be integrated into obtaRia<br>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "I was learning to code and need" & _
    "ed a live project. So bugs are expected here"
        '
        'Guna2HtmlLabel24
        '
        Me.Guna2HtmlLabel24.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel24.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Guna2HtmlLabel24.Location = New System.Drawing.Point(1041, 5)
        Me.Guna2HtmlLabel24.Name = "Guna2HtmlLabel24"
        Me.Guna2HtmlLabel24.Size = New System.Drawing.Size(63, 15)
        Me.Guna2HtmlLabel24.TabIndex = 316
        Me.Guna2HtmlLabel24.Text = "Experimental"
        '
        'cargo_lookup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1109, 490)
        Me.Controls.Add(Me.transferWindow)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.departure)
        Me.Controls.Add(Me.Guna2TabControl1)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "cargo_lookup"
        Me.Text = "cargo_lookup"
        Me.Guna2Panel1.ResumeLayout(False)
        Me.Guna2Panel1.PerformLayout()
        Me.Guna2Panel2.ResumeLayout(False)
        Me.Guna2Panel2.PerformLayout()
        Me.destinationpanel.ResumeLayout(False)
        Me.destinationpanel.PerformLayout()
        Me.departurepanel.ResumeLayout(False)
        Me.Guna2TabControl1.ResumeLayout(False)
        Me.airport_info.ResumeLayout(False)
        Me.Resources_airports.ResumeLayout(False)
        Me.Resources_airports.PerformLayout()
        Me.factory_locations.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.transferWindow.ResumeLayout(False)
        Me.transferWindow.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
