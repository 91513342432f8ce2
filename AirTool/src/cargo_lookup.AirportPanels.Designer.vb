Partial Class cargo_lookup
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeAirportPanels()
        Guna2Panel2.Size = New System.Drawing.Size(648, 305)
        Guna2Panel2.TabIndex = 103
        Guna2Panel2.Visible = False
        '
        'home_btn
        '
        home_btn.Animated = True
        home_btn.AutoRoundedCorners = True
        home_btn.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        home_btn.BorderRadius = 16
        home_btn.CheckedState.Font = New System.Drawing.Font("Segoe UI Emoji", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        home_btn.Cursor = System.Windows.Forms.Cursors.Hand
        home_btn.FillColor = System.Drawing.Color.LightGray
        home_btn.Font = New System.Drawing.Font("Segoe UI Emoji", 9.0!)
        home_btn.ForeColor = System.Drawing.Color.Black
        home_btn.Image = Global.AirTool.My.Resources.Resources.msg_read
        home_btn.Location = New System.Drawing.Point(28, 258)
        home_btn.Name = "home_btn"
        home_btn.Size = New System.Drawing.Size(169, 35)
        home_btn.TabIndex = 338
        home_btn.Text = "Cargo Notification"
        '
        'MetroLabel1
        '
        MetroLabel1.AutoSize = True
        MetroLabel1.CustomBackground = True
        MetroLabel1.CustomForeColor = True
        MetroLabel1.FontSize = MetroFramework.MetroLabelSize.Small
        MetroLabel1.ForeColor = System.Drawing.Color.White
        MetroLabel1.Location = New System.Drawing.Point(418, 271)
        MetroLabel1.Name = "MetroLabel1"
        MetroLabel1.Size = New System.Drawing.Size(140, 15)
        MetroLabel1.Style = MetroFramework.MetroColorStyle.Black
        MetroLabel1.TabIndex = 129
        MetroLabel1.Text = "= Required At This Airport"
        MetroLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        MetroLabel1.Theme = MetroFramework.MetroThemeStyle.Light
        '
        'iatalabel
        '
        iatalabel.BackColor = System.Drawing.Color.Transparent
        iatalabel.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        iatalabel.ForeColor = System.Drawing.Color.White
        iatalabel.Location = New System.Drawing.Point(251, 65)
        iatalabel.Name = "iatalabel"
        iatalabel.Size = New System.Drawing.Size(27, 20)
        iatalabel.TabIndex = 116
        iatalabel.Text = "N/A"
        '
        'icaolabel
        '
        icaolabel.BackColor = System.Drawing.Color.Transparent
        icaolabel.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        icaolabel.ForeColor = System.Drawing.Color.White
        icaolabel.Location = New System.Drawing.Point(85, 65)
        icaolabel.Name = "icaolabel"
        icaolabel.Size = New System.Drawing.Size(27, 20)
        icaolabel.TabIndex = 115
        icaolabel.Text = "N/A"
        '
        'Guna2HtmlLabel5
        '
        Guna2HtmlLabel5.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel5.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel5.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel5.Location = New System.Drawing.Point(186, 65)
        Guna2HtmlLabel5.Name = "Guna2HtmlLabel5"
        Guna2HtmlLabel5.Size = New System.Drawing.Size(38, 20)
        Guna2HtmlLabel5.TabIndex = 114
        Guna2HtmlLabel5.Text = "IATA:"
        '
        'Guna2HtmlLabel3
        '
        Guna2HtmlLabel3.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel3.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel3.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel3.Location = New System.Drawing.Point(19, 65)
        Guna2HtmlLabel3.Name = "Guna2HtmlLabel3"
        Guna2HtmlLabel3.Size = New System.Drawing.Size(39, 20)
        Guna2HtmlLabel3.TabIndex = 113
        Guna2HtmlLabel3.Text = "ICAO:"
        '
        'Guna2HtmlLabel1
        '
        Guna2HtmlLabel1.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel1.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel1.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel1.Location = New System.Drawing.Point(15, 101)
        Guna2HtmlLabel1.Name = "Guna2HtmlLabel1"
        Guna2HtmlLabel1.Size = New System.Drawing.Size(108, 20)
        Guna2HtmlLabel1.TabIndex = 101
        Guna2HtmlLabel1.Text = "Longest Runway:"
        '
        'runway
        '
        runway.AutoSize = False
        runway.BackColor = System.Drawing.Color.Transparent
        runway.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        runway.ForeColor = System.Drawing.Color.White
        runway.Location = New System.Drawing.Point(145, 101)
        runway.Name = "runway"
        runway.Size = New System.Drawing.Size(208, 20)
        runway.TabIndex = 102
        runway.Text = "N/A"
        '
        'myMap
        '
        myMap.Bearing = 0!
        myMap.CanDragMap = True
        myMap.EmptyTileColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        myMap.GrayScaleMode = True
        myMap.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        myMap.LevelsKeepInMemory = 5
        myMap.Location = New System.Drawing.Point(735, 6)
        myMap.MarkersEnabled = True
        myMap.MaxZoom = 24
        myMap.MinZoom = 1
        myMap.MouseWheelZoomEnabled = True
        myMap.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionAndCenter
        myMap.Name = "myMap"
        myMap.NegativeMode = False
        myMap.PolygonsEnabled = True
        myMap.RetryLoadTile = 0
        myMap.RoutesEnabled = True
        myMap.ScaleMode = GMap.NET.WindowsForms.ScaleModes.Integer
        myMap.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        myMap.ShowTileGridLines = False
        myMap.Size = New System.Drawing.Size(371, 282)
        myMap.TabIndex = 104
        myMap.Zoom = 0R
        '
        'destinationpanel
        '
        destinationpanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        destinationpanel.Controls.Add(MetroLabel5)
        destinationpanel.Controls.Add(Panel1)
        destinationpanel.Controls.Add(Guna2VSeparator1)
        destinationpanel.Controls.Add(d_seats)
        destinationpanel.Controls.Add(d_tires)
        destinationpanel.Controls.Add(d_wood)
        destinationpanel.Controls.Add(d_goods)
        destinationpanel.Controls.Add(d_chips)
        destinationpanel.Controls.Add(d_medical)
        destinationpanel.Controls.Add(d_engine)
        destinationpanel.Controls.Add(d_rubber)
        destinationpanel.Controls.Add(d_luxury)
        destinationpanel.Controls.Add(d_seafood)
        destinationpanel.Controls.Add(d_consumables)
        destinationpanel.Controls.Add(d_metal)
        destinationpanel.Controls.Add(d_furniture)
        destinationpanel.Controls.Add(d_silicone)
        destinationpanel.Controls.Add(Guna2HtmlLabel28)
        destinationpanel.Controls.Add(fact_rubber)
        destinationpanel.Controls.Add(MetroLabel3)
        destinationpanel.Controls.Add(Guna2TileButton55)
        destinationpanel.Controls.Add(Guna2TileButton39)
        destinationpanel.Controls.Add(fact_goods)
        destinationpanel.Controls.Add(Guna2TileButton54)
        destinationpanel.Controls.Add(fact_wood)
        destinationpanel.Controls.Add(fact_metals)
        destinationpanel.Controls.Add(Guna2TileButton53)
        destinationpanel.Controls.Add(fact_chips)
        destinationpanel.Controls.Add(Guna2TileButton47)
        destinationpanel.Controls.Add(fact_silicone)
        destinationpanel.Controls.Add(Guna2TileButton46)
        destinationpanel.Controls.Add(Guna2TileButton44)
        destinationpanel.Controls.Add(Guna2TileButton1)
        destinationpanel.Controls.Add(Guna2HtmlLabel16)
        destinationpanel.Controls.Add(Guna2TileButton10)
        destinationpanel.Controls.Add(Guna2TileButton11)
        destinationpanel.Controls.Add(Guna2TileButton12)
        destinationpanel.Controls.Add(Guna2TileButton32)
        destinationpanel.Controls.Add(listview_demand)
        destinationpanel.Controls.Add(Guna2TileButton22)
        destinationpanel.Controls.Add(Guna2TileButton23)
        destinationpanel.Controls.Add(Guna2TileButton24)
        destinationpanel.Controls.Add(Guna2TileButton25)
        destinationpanel.Controls.Add(Guna2TileButton26)
        destinationpanel.Controls.Add(Guna2TileButton27)
        destinationpanel.Controls.Add(Guna2TileButton28)
        destinationpanel.Controls.Add(Guna2TileButton29)
        destinationpanel.Controls.Add(Guna2TileButton30)
        destinationpanel.Controls.Add(Guna2TileButton31)
        destinationpanel.Controls.Add(Guna2HtmlLabel15)
        destinationpanel.Location = New System.Drawing.Point(309, 8)
        destinationpanel.Name = "destinationpanel"
        destinationpanel.Size = New System.Drawing.Size(423, 317)
        destinationpanel.TabIndex = 127
        '
        'MetroLabel5
        '
        MetroLabel5.AutoSize = False
        MetroLabel5.BackColor = System.Drawing.Color.Transparent
        MetroLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MetroLabel5.ForeColor = System.Drawing.Color.White
        MetroLabel5.Location = New System.Drawing.Point(302, 33)
        MetroLabel5.Name = "MetroLabel5"
        MetroLabel5.Size = New System.Drawing.Size(118, 51)
        MetroLabel5.TabIndex = 358
        MetroLabel5.Text = "Cargo Demand/Available:"
        MetroLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        MetroLabel5.Visible = False
        '
        'Panel1
        '
        Panel1.Location = New System.Drawing.Point(66, 33)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(22, 282)
        Panel1.TabIndex = 337
        '
        'Guna2VSeparator1
        '
        Guna2VSeparator1.Location = New System.Drawing.Point(263, 5)
        Guna2VSeparator1.Name = "Guna2VSeparator1"
        Guna2VSeparator1.Size = New System.Drawing.Size(10, 309)
        Guna2VSeparator1.TabIndex = 357
        '
        'd_seats
        '
        d_seats.AutoSize = False
        d_seats.BackColor = System.Drawing.Color.Transparent
        d_seats.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_seats.ForeColor = System.Drawing.Color.White
        d_seats.Location = New System.Drawing.Point(214, 216)
        d_seats.Name = "d_seats"
        d_seats.Size = New System.Drawing.Size(55, 20)
        d_seats.TabIndex = 356
        d_seats.Text = "0"
        '
        'd_tires
        '
        d_tires.AutoSize = False
        d_tires.BackColor = System.Drawing.Color.Transparent
        d_tires.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_tires.ForeColor = System.Drawing.Color.White
        d_tires.Location = New System.Drawing.Point(213, 187)
        d_tires.Name = "d_tires"
        d_tires.Size = New System.Drawing.Size(55, 20)
        d_tires.TabIndex = 355
        d_tires.Text = "0"
        '
        'd_wood
        '
        d_wood.AutoSize = False
        d_wood.BackColor = System.Drawing.Color.Transparent
        d_wood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_wood.ForeColor = System.Drawing.Color.White
        d_wood.Location = New System.Drawing.Point(213, 159)
        d_wood.Name = "d_wood"
        d_wood.Size = New System.Drawing.Size(55, 20)
        d_wood.TabIndex = 354
        d_wood.Text = "0"
        '
        'd_goods
        '
        d_goods.AutoSize = False
        d_goods.BackColor = System.Drawing.Color.Transparent
        d_goods.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_goods.ForeColor = System.Drawing.Color.White
        d_goods.Location = New System.Drawing.Point(213, 128)
        d_goods.Name = "d_goods"
        d_goods.Size = New System.Drawing.Size(55, 20)
        d_goods.TabIndex = 353
        d_goods.Text = "0"
        '
        'd_chips
        '
        d_chips.AutoSize = False
        d_chips.BackColor = System.Drawing.Color.Transparent
        d_chips.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_chips.ForeColor = System.Drawing.Color.White
        d_chips.Location = New System.Drawing.Point(213, 98)
        d_chips.Name = "d_chips"
        d_chips.Size = New System.Drawing.Size(55, 20)
        d_chips.TabIndex = 352
        d_chips.Text = "0"
        '
        'd_medical
        '
        d_medical.AutoSize = False
        d_medical.BackColor = System.Drawing.Color.Transparent
        d_medical.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_medical.ForeColor = System.Drawing.Color.White
        d_medical.Location = New System.Drawing.Point(213, 70)
        d_medical.Name = "d_medical"
        d_medical.Size = New System.Drawing.Size(55, 20)
        d_medical.TabIndex = 351
        d_medical.Text = "0"
        '
        'd_engine
        '
        d_engine.AutoSize = False
        d_engine.BackColor = System.Drawing.Color.Transparent
        d_engine.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_engine.ForeColor = System.Drawing.Color.White
        d_engine.Location = New System.Drawing.Point(123, 215)
        d_engine.Name = "d_engine"
        d_engine.Size = New System.Drawing.Size(55, 20)
        d_engine.TabIndex = 350
        d_engine.Text = "0"
        '
        'd_rubber
        '
        d_rubber.AutoSize = False
        d_rubber.BackColor = System.Drawing.Color.Transparent
        d_rubber.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_rubber.ForeColor = System.Drawing.Color.White
        d_rubber.Location = New System.Drawing.Point(123, 187)
        d_rubber.Name = "d_rubber"
        d_rubber.Size = New System.Drawing.Size(55, 20)
        d_rubber.TabIndex = 349
        d_rubber.Text = "0"
        '
        'd_luxury
        '
        d_luxury.AutoSize = False
        d_luxury.BackColor = System.Drawing.Color.Transparent
        d_luxury.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_luxury.ForeColor = System.Drawing.Color.White
        d_luxury.Location = New System.Drawing.Point(123, 159)
        d_luxury.Name = "d_luxury"
        d_luxury.Size = New System.Drawing.Size(55, 20)
        d_luxury.TabIndex = 348
        d_luxury.Text = "0"
        '
        'd_seafood
        '
        d_seafood.AutoSize = False
        d_seafood.BackColor = System.Drawing.Color.Transparent
        d_seafood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_seafood.ForeColor = System.Drawing.Color.White
        d_seafood.Location = New System.Drawing.Point(122, 128)
        d_seafood.Name = "d_seafood"
        d_seafood.Size = New System.Drawing.Size(55, 20)
        d_seafood.TabIndex = 347
        d_seafood.Text = "0"
        '
        'd_consumables
        '
        d_consumables.AutoSize = False
        d_consumables.BackColor = System.Drawing.Color.Transparent
        d_consumables.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_consumables.ForeColor = System.Drawing.Color.White
        d_consumables.Location = New System.Drawing.Point(122, 98)
        d_consumables.Name = "d_consumables"
        d_consumables.Size = New System.Drawing.Size(55, 20)
        d_consumables.TabIndex = 346
        d_consumables.Text = "0"
        '
        'd_metal
        '
        d_metal.AutoSize = False
        d_metal.BackColor = System.Drawing.Color.Transparent
        d_metal.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_metal.ForeColor = System.Drawing.Color.White
        d_metal.Location = New System.Drawing.Point(122, 70)
        d_metal.Name = "d_metal"
        d_metal.Size = New System.Drawing.Size(55, 20)
        d_metal.TabIndex = 345
        d_metal.Text = "0"
        '
        'd_furniture
        '
        d_furniture.AutoSize = False
        d_furniture.BackColor = System.Drawing.Color.Transparent
        d_furniture.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_furniture.ForeColor = System.Drawing.Color.White
        d_furniture.Location = New System.Drawing.Point(213, 40)
        d_furniture.Name = "d_furniture"
        d_furniture.Size = New System.Drawing.Size(55, 20)
        d_furniture.TabIndex = 344
        d_furniture.Text = "0"
        '
        'd_silicone
        '
        d_silicone.AutoSize = False
        d_silicone.BackColor = System.Drawing.Color.Transparent
        d_silicone.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        d_silicone.ForeColor = System.Drawing.Color.White
        d_silicone.Location = New System.Drawing.Point(122, 39)
        d_silicone.Name = "d_silicone"
        d_silicone.Size = New System.Drawing.Size(55, 20)
        d_silicone.TabIndex = 343
        d_silicone.Text = "0"
        '
        'fact_rubber
        '
        fact_rubber.AutoSize = False
        fact_rubber.BackColor = System.Drawing.Color.Transparent
        fact_rubber.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fact_rubber.ForeColor = System.Drawing.Color.White
        fact_rubber.Location = New System.Drawing.Point(306, 240)
        fact_rubber.Name = "fact_rubber"
        fact_rubber.Size = New System.Drawing.Size(55, 20)
        fact_rubber.TabIndex = 339
        fact_rubber.Text = "0"
        '
        'MetroLabel3
        '
        MetroLabel3.AutoSize = True
        MetroLabel3.CustomBackground = True
        MetroLabel3.CustomForeColor = True
        MetroLabel3.FontSize = MetroFramework.MetroLabelSize.Small
        MetroLabel3.ForeColor = System.Drawing.Color.White
        MetroLabel3.Location = New System.Drawing.Point(112, 249)
        MetroLabel3.Name = "MetroLabel3"
        MetroLabel3.Size = New System.Drawing.Size(140, 15)
        MetroLabel3.Style = MetroFramework.MetroColorStyle.Black
        MetroLabel3.TabIndex = 338
        MetroLabel3.Text = "= Required At This Airport"
        MetroLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        MetroLabel3.Theme = MetroFramework.MetroThemeStyle.Light
        '
        'fact_goods
        '
        fact_goods.AutoSize = False
        fact_goods.BackColor = System.Drawing.Color.Transparent
        fact_goods.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fact_goods.ForeColor = System.Drawing.Color.White
        fact_goods.Location = New System.Drawing.Point(305, 184)
        fact_goods.Name = "fact_goods"
        fact_goods.Size = New System.Drawing.Size(55, 20)
        fact_goods.TabIndex = 339
        fact_goods.Text = "0"
        '
        'fact_wood
        '
        fact_wood.AutoSize = False
        fact_wood.BackColor = System.Drawing.Color.Transparent
        fact_wood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fact_wood.ForeColor = System.Drawing.Color.White
        fact_wood.Location = New System.Drawing.Point(305, 211)
        fact_wood.Name = "fact_wood"
        fact_wood.Size = New System.Drawing.Size(55, 20)
        fact_wood.TabIndex = 339
        fact_wood.Text = "0"
        '
        'fact_metals
        '
        fact_metals.AutoSize = False
        fact_metals.BackColor = System.Drawing.Color.Transparent
        fact_metals.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fact_metals.ForeColor = System.Drawing.Color.White
        fact_metals.Location = New System.Drawing.Point(304, 96)
        fact_metals.Name = "fact_metals"
        fact_metals.Size = New System.Drawing.Size(55, 20)
        fact_metals.TabIndex = 339
        fact_metals.Text = "0"
        '
        'fact_chips
        '
        fact_chips.AutoSize = False
        fact_chips.BackColor = System.Drawing.Color.Transparent
        fact_chips.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fact_chips.ForeColor = System.Drawing.Color.White
        fact_chips.Location = New System.Drawing.Point(304, 153)
        fact_chips.Name = "fact_chips"
        fact_chips.Size = New System.Drawing.Size(55, 20)
        fact_chips.TabIndex = 339
        fact_chips.Text = "0"
        '
        'fact_silicone
        '
        fact_silicone.AutoSize = False
        fact_silicone.BackColor = System.Drawing.Color.Transparent
        fact_silicone.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        fact_silicone.ForeColor = System.Drawing.Color.White
        fact_silicone.Location = New System.Drawing.Point(304, 124)
        fact_silicone.Name = "fact_silicone"
        fact_silicone.Size = New System.Drawing.Size(55, 20)
        fact_silicone.TabIndex = 338
        fact_silicone.Text = "0"
        '
        'Guna2HtmlLabel16
        '
        Guna2HtmlLabel16.AutoSize = False
        Guna2HtmlLabel16.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel16.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel16.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel16.Location = New System.Drawing.Point(7, 3)
        Guna2HtmlLabel16.Name = "Guna2HtmlLabel16"
        Guna2HtmlLabel16.Size = New System.Drawing.Size(25, 20)
        Guna2HtmlLabel16.TabIndex = 338
        Guna2HtmlLabel16.Text = "(3)"
        Guna2HtmlLabel16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'listview_demand
        '
        listview_demand.BackColor = System.Drawing.SystemColors.InfoText
        listview_demand.BorderStyle = System.Windows.Forms.BorderStyle.None
        listview_demand.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader11, Destination, ColumnHeader12, ColumnHeader1, ColumnHeader2, ColumnHeader3, ColumnHeader4, ColumnHeader5, ColumnHeader6, ColumnHeader7, ColumnHeader8, ColumnHeader9, ColumnHeader10})
        listview_demand.Font = New System.Drawing.Font("Courier New", 8.25!)
        listview_demand.ForeColor = System.Drawing.Color.Yellow
        listview_demand.FullRowSelect = True
        listview_demand.HideSelection = False
        listview_demand.Location = New System.Drawing.Point(-3, 35)
        listview_demand.MultiSelect = False
        listview_demand.Name = "listview_demand"
        listview_demand.Size = New System.Drawing.Size(90, 279)
        listview_demand.Sorting = System.Windows.Forms.SortOrder.Ascending
        listview_demand.TabIndex = 305
        listview_demand.UseCompatibleStateImageBehavior = False
        listview_demand.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        ColumnHeader11.Text = "id"
        ColumnHeader11.Width = 0
        '
        'Destination
        '
        Destination.Text = "Dest"
        Destination.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Destination.Width = 70
        '
        'ColumnHeader12
        '
        ColumnHeader12.Width = 0
        '
        'ColumnHeader1
        '
        ColumnHeader1.Text = "Si"
        ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        ColumnHeader2.Text = "CC"
        ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        ColumnHeader3.Text = "Mt"
        ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        ColumnHeader4.Text = "Cs"
        ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        ColumnHeader5.Text = "Sf"
        ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        ColumnHeader6.Text = "Wd"
        ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        ColumnHeader7.Text = "Fr"
        ColumnHeader7.Width = 0
        '
        'ColumnHeader8
        '
        ColumnHeader8.Text = "Lx"
        ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        ColumnHeader9.Text = "Gd"
        ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        ColumnHeader10.Text = "Me"
        ColumnHeader10.Width = 0
        '
        'Guna2HtmlLabel15
        '
        Guna2HtmlLabel15.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel15.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel15.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel15.Location = New System.Drawing.Point(75, 3)
        Guna2HtmlLabel15.Name = "Guna2HtmlLabel15"
        Guna2HtmlLabel15.Size = New System.Drawing.Size(164, 20)
        Guna2HtmlLabel15.TabIndex = 103
        Guna2HtmlLabel15.Text = "Cargo Demand/Availablity:"
        '
        'Button2
        '
        Button2.BackColor = System.Drawing.Color.Teal
        Button2.FlatAppearance.BorderSize = 0
        Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button2.ForeColor = System.Drawing.SystemColors.ButtonFace
        Button2.Location = New System.Drawing.Point(392, 284)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(213, 38)
        Button2.TabIndex = 306
        Button2.Text = "Load Cargo"
        Button2.UseVisualStyleBackColor = False
        '
        'listview_othercargo
        '
        listview_othercargo.BackColor = System.Drawing.SystemColors.InfoText
        listview_othercargo.BorderStyle = System.Windows.Forms.BorderStyle.None
        listview_othercargo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {ColumnHeader13, ColumnHeader14, ColumnHeader15, ColumnHeader16, ColumnHeader17, ColumnHeader18, ColumnHeader19, ColumnHeader20, ColumnHeader21, ColumnHeader22, ColumnHeader23, ColumnHeader24, ColumnHeader25})
        listview_othercargo.Font = New System.Drawing.Font("Courier New", 8.25!)
        listview_othercargo.ForeColor = System.Drawing.Color.Yellow
        listview_othercargo.FullRowSelect = True
        listview_othercargo.HideSelection = False
        listview_othercargo.Location = New System.Drawing.Point(6, 36)
        listview_othercargo.MultiSelect = False
        listview_othercargo.Name = "listview_othercargo"
        listview_othercargo.Size = New System.Drawing.Size(89, 278)
        listview_othercargo.Sorting = System.Windows.Forms.SortOrder.Ascending
        listview_othercargo.TabIndex = 306
        listview_othercargo.UseCompatibleStateImageBehavior = False
        listview_othercargo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        ColumnHeader13.Text = "id"
        ColumnHeader13.Width = 0
        '
        'ColumnHeader14
        '
        ColumnHeader14.Text = "Location"
        ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        ColumnHeader14.Width = 70
        '
        'ColumnHeader15
        '
        ColumnHeader15.Width = 0
        '
        'ColumnHeader16
        '
        ColumnHeader16.Text = "Si"
        ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        ColumnHeader17.Text = "CC"
        ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        ColumnHeader18.Text = "Mt"
        ColumnHeader18.Width = 0
        '
        'ColumnHeader19
        '
        ColumnHeader19.Text = "Cs"
        ColumnHeader19.Width = 0
        '
        'ColumnHeader20
        '
        ColumnHeader20.Text = "Sf"
        ColumnHeader20.Width = 0
        '
        'ColumnHeader21
        '
        ColumnHeader21.Text = "Wd"
        ColumnHeader21.Width = 0
        '
        'ColumnHeader22
        '
        ColumnHeader22.Text = "Fr"
        ColumnHeader22.Width = 0
        '
        'ColumnHeader23
        '
        ColumnHeader23.Text = "Lx"
        ColumnHeader23.Width = 0
        '
        'ColumnHeader24
        '
        ColumnHeader24.Text = "Gd"
        ColumnHeader24.Width = 0
        '
        'ColumnHeader25
        '
        ColumnHeader25.Text = "Me"
        ColumnHeader25.Width = 0
        '
        'Guna2HtmlLabel7
        '
        Guna2HtmlLabel7.AutoSize = False
        Guna2HtmlLabel7.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel7.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel7.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel7.Location = New System.Drawing.Point(37, 4)
        Guna2HtmlLabel7.Name = "Guna2HtmlLabel7"
        Guna2HtmlLabel7.Size = New System.Drawing.Size(257, 20)
        Guna2HtmlLabel7.TabIndex = 307
        Guna2HtmlLabel7.Text = "Available For Transportation"
        Guna2HtmlLabel7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'departurepanel
        '
        departurepanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        departurepanel.Controls.Add(Guna2HtmlLabel2)
        departurepanel.Controls.Add(Panel2)
        departurepanel.Controls.Add(sel_seat)
        departurepanel.Controls.Add(sel_engine)
        departurepanel.Controls.Add(sel_tyre)
        departurepanel.Controls.Add(sel_rubber)
        departurepanel.Controls.Add(Guna2TileButton5)
        departurepanel.Controls.Add(Guna2TileButton6)
        departurepanel.Controls.Add(Guna2TileButton7)
        departurepanel.Controls.Add(Guna2TileButton8)
        departurepanel.Controls.Add(sel_wood)
        departurepanel.Controls.Add(sel_luxury)
        departurepanel.Controls.Add(sel_goods)
        departurepanel.Controls.Add(sel_computer)
        departurepanel.Controls.Add(sel_seafood)
        departurepanel.Controls.Add(sel_consumables)
        departurepanel.Controls.Add(sel_med)
        departurepanel.Controls.Add(sel_furniture)
        departurepanel.Controls.Add(sel_metal)
        departurepanel.Controls.Add(sel_silicone)
        departurepanel.Controls.Add(Guna2TileButton9)
        departurepanel.Controls.Add(listview_othercargo)
        departurepanel.Controls.Add(Guna2TileButton13)
        departurepanel.Controls.Add(Guna2HtmlLabel7)
        departurepanel.Controls.Add(Guna2TileButton14)
        departurepanel.Controls.Add(Guna2TileButton21)
        departurepanel.Controls.Add(Guna2TileButton15)
        departurepanel.Controls.Add(Guna2TileButton20)
        departurepanel.Controls.Add(Guna2TileButton16)
        departurepanel.Controls.Add(Guna2TileButton19)
        departurepanel.Controls.Add(Guna2TileButton17)
        departurepanel.Controls.Add(Guna2TileButton18)
        departurepanel.Location = New System.Drawing.Point(9, 8)
        departurepanel.Name = "departurepanel"
        departurepanel.Size = New System.Drawing.Size(294, 317)
        departurepanel.TabIndex = 113
        '
        'Guna2HtmlLabel2
        '
        Guna2HtmlLabel2.AutoSize = False
        Guna2HtmlLabel2.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel2.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel2.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel2.Location = New System.Drawing.Point(6, 3)
        Guna2HtmlLabel2.Name = "Guna2HtmlLabel2"
        Guna2HtmlLabel2.Size = New System.Drawing.Size(25, 20)
        Guna2HtmlLabel2.TabIndex = 337
        Guna2HtmlLabel2.Text = "(2)"
        Guna2HtmlLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Panel2.Location = New System.Drawing.Point(73, 32)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(22, 282)
        Panel2.TabIndex = 336
        '
        'sel_seat
        '
        sel_seat.AutoSize = False
        sel_seat.BackColor = System.Drawing.Color.Transparent
        sel_seat.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_seat.ForeColor = System.Drawing.Color.White
        sel_seat.Location = New System.Drawing.Point(225, 248)
        sel_seat.Name = "sel_seat"
        sel_seat.Size = New System.Drawing.Size(55, 20)
        sel_seat.TabIndex = 334
        sel_seat.Text = "0"
        '
        'sel_engine
        '
        sel_engine.AutoSize = False
        sel_engine.BackColor = System.Drawing.Color.Transparent
        sel_engine.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_engine.ForeColor = System.Drawing.Color.White
        sel_engine.Location = New System.Drawing.Point(133, 247)
        sel_engine.Name = "sel_engine"
        sel_engine.Size = New System.Drawing.Size(55, 20)
        sel_engine.TabIndex = 333
        sel_engine.Text = "0"
        '
        'sel_tyre
        '
        sel_tyre.AutoSize = False
        sel_tyre.BackColor = System.Drawing.Color.Transparent
        sel_tyre.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_tyre.ForeColor = System.Drawing.Color.White
        sel_tyre.Location = New System.Drawing.Point(224, 217)
        sel_tyre.Name = "sel_tyre"
        sel_tyre.Size = New System.Drawing.Size(55, 20)
        sel_tyre.TabIndex = 332
        sel_tyre.Text = "0"
        '
        'sel_rubber
        '
        sel_rubber.AutoSize = False
        sel_rubber.BackColor = System.Drawing.Color.Transparent
        sel_rubber.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_rubber.ForeColor = System.Drawing.Color.White
        sel_rubber.Location = New System.Drawing.Point(132, 218)
        sel_rubber.Name = "sel_rubber"
        sel_rubber.Size = New System.Drawing.Size(55, 20)
        sel_rubber.TabIndex = 331
        sel_rubber.Text = "0"
        '
        'sel_wood
        '
        sel_wood.AutoSize = False
        sel_wood.BackColor = System.Drawing.Color.Transparent
        sel_wood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_wood.ForeColor = System.Drawing.Color.White
        sel_wood.Location = New System.Drawing.Point(225, 186)
        sel_wood.Name = "sel_wood"
        sel_wood.Size = New System.Drawing.Size(55, 20)
        sel_wood.TabIndex = 326
        sel_wood.Text = "0"
        '
        'sel_luxury
        '
        sel_luxury.AutoSize = False
        sel_luxury.BackColor = System.Drawing.Color.Transparent
        sel_luxury.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_luxury.ForeColor = System.Drawing.Color.White
        sel_luxury.Location = New System.Drawing.Point(133, 185)
        sel_luxury.Name = "sel_luxury"
        sel_luxury.Size = New System.Drawing.Size(55, 20)
        sel_luxury.TabIndex = 325
        sel_luxury.Text = "0"
        '
        'sel_goods
        '
        sel_goods.AutoSize = False
        sel_goods.BackColor = System.Drawing.Color.Transparent
        sel_goods.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_goods.ForeColor = System.Drawing.Color.White
        sel_goods.Location = New System.Drawing.Point(224, 154)
        sel_goods.Name = "sel_goods"
        sel_goods.Size = New System.Drawing.Size(55, 20)
        sel_goods.TabIndex = 324
        sel_goods.Text = "0"
        '
        'sel_computer
        '
        sel_computer.AutoSize = False
        sel_computer.BackColor = System.Drawing.Color.Transparent
        sel_computer.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_computer.ForeColor = System.Drawing.Color.White
        sel_computer.Location = New System.Drawing.Point(224, 125)
        sel_computer.Name = "sel_computer"
        sel_computer.Size = New System.Drawing.Size(55, 20)
        sel_computer.TabIndex = 323
        sel_computer.Text = "0"
        '
        'sel_seafood
        '
        sel_seafood.AutoSize = False
        sel_seafood.BackColor = System.Drawing.Color.Transparent
        sel_seafood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_seafood.ForeColor = System.Drawing.Color.White
        sel_seafood.Location = New System.Drawing.Point(132, 155)
        sel_seafood.Name = "sel_seafood"
        sel_seafood.Size = New System.Drawing.Size(55, 20)
        sel_seafood.TabIndex = 322
        sel_seafood.Text = "0"
        '
        'sel_consumables
        '
        sel_consumables.AutoSize = False
        sel_consumables.BackColor = System.Drawing.Color.Transparent
        sel_consumables.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_consumables.ForeColor = System.Drawing.Color.White
        sel_consumables.Location = New System.Drawing.Point(132, 125)
        sel_consumables.Name = "sel_consumables"
        sel_consumables.Size = New System.Drawing.Size(55, 20)
        sel_consumables.TabIndex = 321
        sel_consumables.Text = "0"
        '
        'sel_med
        '
        sel_med.AutoSize = False
        sel_med.BackColor = System.Drawing.Color.Transparent
        sel_med.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_med.ForeColor = System.Drawing.Color.White
        sel_med.Location = New System.Drawing.Point(224, 92)
        sel_med.Name = "sel_med"
        sel_med.Size = New System.Drawing.Size(55, 20)
        sel_med.TabIndex = 320
        sel_med.Text = "0"
        '
        'sel_furniture
        '
        sel_furniture.AutoSize = False
        sel_furniture.BackColor = System.Drawing.Color.Transparent
        sel_furniture.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_furniture.ForeColor = System.Drawing.Color.White
        sel_furniture.Location = New System.Drawing.Point(224, 62)
        sel_furniture.Name = "sel_furniture"
        sel_furniture.Size = New System.Drawing.Size(55, 20)
        sel_furniture.TabIndex = 319
        sel_furniture.Text = "0"
        '
        'sel_metal
        '
        sel_metal.AutoSize = False
        sel_metal.BackColor = System.Drawing.Color.Transparent
        sel_metal.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_metal.ForeColor = System.Drawing.Color.White
        sel_metal.Location = New System.Drawing.Point(133, 92)
        sel_metal.Name = "sel_metal"
        sel_metal.Size = New System.Drawing.Size(55, 20)
        sel_metal.TabIndex = 318
        sel_metal.Text = "0"
        '
        'sel_silicone
        '
        sel_silicone.AutoSize = False
        sel_silicone.BackColor = System.Drawing.Color.Transparent
        sel_silicone.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sel_silicone.ForeColor = System.Drawing.Color.White
        sel_silicone.Location = New System.Drawing.Point(132, 62)
        sel_silicone.Name = "sel_silicone"
        sel_silicone.Size = New System.Drawing.Size(55, 20)
        sel_silicone.TabIndex = 113
        sel_silicone.Text = "0"
        '
        'Guna2TabControl1
        '
        Guna2TabControl1.Controls.Add(airport_info)
        Guna2TabControl1.Controls.Add(Resources_airports)
        Guna2TabControl1.Controls.Add(factory_locations)
        Guna2TabControl1.ItemSize = New System.Drawing.Size(372, 20)
        Guna2TabControl1.Location = New System.Drawing.Point(-7, 128)
        Guna2TabControl1.Name = "Guna2TabControl1"
        Guna2TabControl1.SelectedIndex = 0
        Guna2TabControl1.Size = New System.Drawing.Size(1126, 357)
        Guna2TabControl1.TabButtonHoverState.BorderColor = System.Drawing.Color.Empty
        Guna2TabControl1.TabButtonHoverState.FillColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(70, Byte), Integer))
        Guna2TabControl1.TabButtonHoverState.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!)
        Guna2TabControl1.TabButtonHoverState.ForeColor = System.Drawing.Color.White
        Guna2TabControl1.TabButtonHoverState.InnerColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(70, Byte), Integer))
        Guna2TabControl1.TabButtonIdleState.BorderColor = System.Drawing.Color.Empty
        Guna2TabControl1.TabButtonIdleState.FillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(57, Byte), Integer))
        Guna2TabControl1.TabButtonIdleState.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!)
        Guna2TabControl1.TabButtonIdleState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer))
        Guna2TabControl1.TabButtonIdleState.InnerColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(57, Byte), Integer))
        Guna2TabControl1.TabButtonSelectedState.BorderColor = System.Drawing.Color.Empty
        Guna2TabControl1.TabButtonSelectedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(49, Byte), Integer))
        Guna2TabControl1.TabButtonSelectedState.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!)
        Guna2TabControl1.TabButtonSelectedState.ForeColor = System.Drawing.Color.White
        Guna2TabControl1.TabButtonSelectedState.InnerColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(255, Byte), Integer))
        Guna2TabControl1.TabButtonSize = New System.Drawing.Size(372, 20)
        Guna2TabControl1.TabIndex = 128
        Guna2TabControl1.TabMenuBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(57, Byte), Integer))
        Guna2TabControl1.TabMenuOrientation = Guna.UI2.WinForms.TabMenuOrientation.HorizontalTop
        '
        'airport_info
        '
        airport_info.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        airport_info.Controls.Add(Guna2Panel2)
        airport_info.Controls.Add(Guna2HtmlLabel20)
        airport_info.Location = New System.Drawing.Point(4, 24)
        airport_info.Name = "airport_info"
        airport_info.Padding = New System.Windows.Forms.Padding(3)
        airport_info.Size = New System.Drawing.Size(1118, 329)
        airport_info.TabIndex = 0
        airport_info.Text = "Airport Info"
        '
        'Guna2HtmlLabel20
        '
        Guna2HtmlLabel20.AutoSize = False
        Guna2HtmlLabel20.BackColor = System.Drawing.Color.Transparent
        Guna2HtmlLabel20.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel20.ForeColor = System.Drawing.Color.White
        Guna2HtmlLabel20.Location = New System.Drawing.Point(197, 111)
        Guna2HtmlLabel20.Name = "Guna2HtmlLabel20"
        Guna2HtmlLabel20.Size = New System.Drawing.Size(669, 20)
        Guna2HtmlLabel20.TabIndex = 131
        Guna2HtmlLabel20.Text = "No Airport Selected"
        Guna2HtmlLabel20.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Resources_airports
        '
        Resources_airports.BackColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Resources_airports.Controls.Add(Guna2HtmlLabel23)
        Resources_airports.Controls.Add(Button5)
        Resources_airports.Controls.Add(Button2)
        Resources_airports.Controls.Add(departurepanel)
        Resources_airports.Controls.Add(Guna2HtmlLabel22)
        Resources_airports.Controls.Add(destinationpanel)
        Resources_airports.Controls.Add(myMap)
        Resources_airports.Controls.Add(MetroLabel4)
        Resources_airports.Location = New System.Drawing.Point(4, 24)
        Resources_airports.Name = "Resources_airports"
        Resources_airports.Padding = New System.Windows.Forms.Padding(3)
        Resources_airports.Size = New System.Drawing.Size(1118, 329)
    End Sub

End Class
