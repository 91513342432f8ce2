Partial Class cargo_lookup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeStoragePanel()
        Guna2TileButton33.FillColor = Color.Transparent
        Guna2TileButton33.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton33.ForeColor = Color.White
        Guna2TileButton33.Image = My.Resources.Resources.tire_64px
        Guna2TileButton33.ImageOffset = New Point(1, 0)
        Guna2TileButton33.Location = New Point(513, 101)
        Guna2TileButton33.Name = "Guna2TileButton33"
        Guna2TileButton33.Size = New Size(25, 25)
        Guna2TileButton33.TabIndex = 128
        ToolTip1.SetToolTip(Guna2TileButton33, "seafood demand")
        Guna2TileButton34.BackColor = Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Guna2TileButton34.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton34.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton34.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton34.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton34.FillColor = Color.Transparent
        Guna2TileButton34.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton34.ForeColor = Color.White
        Guna2TileButton34.Image = My.Resources.Resources.engine_128px
        Guna2TileButton34.ImageOffset = New Point(1, 0)
        Guna2TileButton34.Location = New Point(513, 132)
        Guna2TileButton34.Name = "Guna2TileButton34"
        Guna2TileButton34.Size = New Size(25, 25)
        Guna2TileButton34.TabIndex = 127
        ToolTip1.SetToolTip(Guna2TileButton34, "luxury items demand")
        Guna2TileButton35.BackColor = Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Guna2TileButton35.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton35.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton35.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton35.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton35.FillColor = Color.Transparent
        Guna2TileButton35.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton35.ForeColor = Color.White
        Guna2TileButton35.Image = My.Resources.Resources.flight_seat_100px
        Guna2TileButton35.ImageOffset = New Point(1, 0)
        Guna2TileButton35.Location = New Point(513, 70)
        Guna2TileButton35.Name = "Guna2TileButton35"
        Guna2TileButton35.Size = New Size(25, 25)
        Guna2TileButton35.TabIndex = 130
        ToolTip1.SetToolTip(Guna2TileButton35, "seafood demand")
        Guna2TileButton36.BackColor = Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Guna2TileButton36.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton36.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton36.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton36.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton36.FillColor = Color.Transparent
        Guna2TileButton36.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton36.ForeColor = Color.White
        Guna2TileButton36.Image = My.Resources.Resources.rubber
        Guna2TileButton36.ImageOffset = New Point(1, 0)
        Guna2TileButton36.Location = New Point(376, 132)
        Guna2TileButton36.Name = "Guna2TileButton36"
        Guna2TileButton36.Size = New Size(25, 25)
        Guna2TileButton36.TabIndex = 129
        ToolTip1.SetToolTip(Guna2TileButton36, "luxury items demand")
        Guna2TileButton40.BackColor = Color.Maroon
        Guna2TileButton40.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton40.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton40.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton40.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton40.FillColor = Color.Transparent
        Guna2TileButton40.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton40.ForeColor = Color.White
        Guna2TileButton40.Image = My.Resources.Resources.flight_seat_100px
        Guna2TileButton40.ImageOffset = New Point(1, 0)
        Guna2TileButton40.Location = New Point(472, 200)
        Guna2TileButton40.Name = "Guna2TileButton40"
        Guna2TileButton40.Size = New Size(25, 25)
        Guna2TileButton40.TabIndex = 351
        ToolTip1.SetToolTip(Guna2TileButton40, "seafood demand")
        Guna2TileButton41.BackColor = Color.Maroon
        Guna2TileButton41.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton41.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton41.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton41.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton41.FillColor = Color.Transparent
        Guna2TileButton41.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton41.ForeColor = Color.White
        Guna2TileButton41.Image = My.Resources.Resources.rubber
        Guna2TileButton41.ImageOffset = New Point(1, 0)
        Guna2TileButton41.Location = New Point(441, 200)
        Guna2TileButton41.Name = "Guna2TileButton41"
        Guna2TileButton41.Size = New Size(25, 25)
        Guna2TileButton41.TabIndex = 350
        ToolTip1.SetToolTip(Guna2TileButton41, "luxury items demand")
        Guna2TileButton42.BackColor = Color.Maroon
        Guna2TileButton42.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton42.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton42.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton42.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton42.FillColor = Color.Transparent
        Guna2TileButton42.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton42.ForeColor = Color.White
        Guna2TileButton42.Image = My.Resources.Resources.tire_64px
        Guna2TileButton42.ImageOffset = New Point(1, 0)
        Guna2TileButton42.Location = New Point(473, 169)
        Guna2TileButton42.Name = "Guna2TileButton42"
        Guna2TileButton42.Size = New Size(25, 25)
        Guna2TileButton42.TabIndex = 349
        ToolTip1.SetToolTip(Guna2TileButton42, "seafood demand")
        Guna2TileButton43.BackColor = Color.Maroon
        Guna2TileButton43.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton43.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton43.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton43.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton43.FillColor = Color.Transparent
        Guna2TileButton43.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton43.ForeColor = Color.White
        Guna2TileButton43.Image = My.Resources.Resources.engine_128px
        Guna2TileButton43.ImageOffset = New Point(1, 0)
        Guna2TileButton43.Location = New Point(442, 169)
        Guna2TileButton43.Name = "Guna2TileButton43"
        Guna2TileButton43.Size = New Size(25, 25)
        Guna2TileButton43.TabIndex = 348
        ToolTip1.SetToolTip(Guna2TileButton43, "luxury items demand")
        Guna2TileButton45.BackColor = Color.Maroon
        Guna2TileButton45.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton45.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton45.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton45.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton45.FillColor = Color.Transparent
        Guna2TileButton45.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton45.ForeColor = Color.White
        Guna2TileButton45.Image = My.Resources.Resources.jewelry
        Guna2TileButton45.ImageOffset = New Point(1, 0)
        Guna2TileButton45.Location = New Point(472, 138)
        Guna2TileButton45.Name = "Guna2TileButton45"
        Guna2TileButton45.Size = New Size(25, 25)
        Guna2TileButton45.TabIndex = 346
        ToolTip1.SetToolTip(Guna2TileButton45, "luxury items demand")
        Guna2TileButton48.BackColor = Color.Maroon
        Guna2TileButton48.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton48.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton48.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton48.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton48.FillColor = Color.Transparent
        Guna2TileButton48.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton48.ForeColor = Color.White
        Guna2TileButton48.Image = My.Resources.Resources.goods
        Guna2TileButton48.ImageOffset = New Point(1, 0)
        Guna2TileButton48.Location = New Point(442, 138)
        Guna2TileButton48.Name = "Guna2TileButton48"
        Guna2TileButton48.Size = New Size(25, 25)
        Guna2TileButton48.TabIndex = 343
        ToolTip1.SetToolTip(Guna2TileButton48, "goods demand")
        Guna2TileButton49.BackColor = Color.Maroon
        Guna2TileButton49.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton49.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton49.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton49.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton49.FillColor = Color.Transparent
        Guna2TileButton49.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton49.ForeColor = Color.White
        Guna2TileButton49.Image = My.Resources.Resources.computer_chips
        Guna2TileButton49.ImageOffset = New Point(1, 0)
        Guna2TileButton49.Location = New Point(473, 107)
        Guna2TileButton49.Name = "Guna2TileButton49"
        Guna2TileButton49.Size = New Size(25, 25)
        Guna2TileButton49.TabIndex = 342
        ToolTip1.SetToolTip(Guna2TileButton49, "computer chip demand")
        Guna2TileButton50.BackColor = Color.Maroon
        Guna2TileButton50.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton50.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton50.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton50.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton50.FillColor = Color.Transparent
        Guna2TileButton50.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton50.ForeColor = Color.White
        Guna2TileButton50.Image = My.Resources.Resources.consumables
        Guna2TileButton50.ImageOffset = New Point(1, 0)
        Guna2TileButton50.Location = New Point(442, 107)
        Guna2TileButton50.Name = "Guna2TileButton50"
        Guna2TileButton50.Size = New Size(25, 25)
        Guna2TileButton50.TabIndex = 341
        ToolTip1.SetToolTip(Guna2TileButton50, "consumables demand")
        Guna2TileButton51.BackColor = Color.Maroon
        Guna2TileButton51.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton51.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton51.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton51.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton51.FillColor = Color.Transparent
        Guna2TileButton51.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton51.ForeColor = Color.White
        Guna2TileButton51.Image = My.Resources.Resources.medical
        Guna2TileButton51.ImageOffset = New Point(1, 0)
        Guna2TileButton51.Location = New Point(473, 76)
        Guna2TileButton51.Name = "Guna2TileButton51"
        Guna2TileButton51.Size = New Size(25, 25)
        Guna2TileButton51.TabIndex = 340
        ToolTip1.SetToolTip(Guna2TileButton51, "medical equiptment demand")
        Guna2TileButton52.BackColor = Color.Maroon
        Guna2TileButton52.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton52.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton52.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton52.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton52.FillColor = Color.Transparent
        Guna2TileButton52.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton52.ForeColor = Color.White
        Guna2TileButton52.Image = My.Resources.Resources.furniture
        Guna2TileButton52.ImageOffset = New Point(1, 0)
        Guna2TileButton52.Location = New Point(442, 76)
        Guna2TileButton52.Name = "Guna2TileButton52"
        Guna2TileButton52.Size = New Size(25, 25)
        Guna2TileButton52.TabIndex = 339
        ToolTip1.SetToolTip(Guna2TileButton52, "furniture demand")
        Guna2TileButton37.BackColor = Color.Maroon
        Guna2TileButton37.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton37.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton37.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton37.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton37.FillColor = Color.Transparent
        Guna2TileButton37.Font = New Font("Segoe UI Emoji", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Guna2TileButton37.ForeColor = Color.White
        Guna2TileButton37.ImageOffset = New Point(1, 0)
        Guna2TileButton37.Location = New Point(441, 231)
        Guna2TileButton37.Name = "Guna2TileButton37"
        Guna2TileButton37.Size = New Size(57, 32)
        Guna2TileButton37.TabIndex = 352
        Guna2TileButton37.Text = "ALL"
        ToolTip1.SetToolTip(Guna2TileButton37, "furniture demand")
        Guna2TileButton38.BackColor = Color.Green
        Guna2TileButton38.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton38.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton38.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton38.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton38.FillColor = Color.Transparent
        Guna2TileButton38.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton38.ForeColor = Color.White
        Guna2TileButton38.ImageOffset = New Point(1, 0)
        Guna2TileButton38.Location = New Point(385, 268)
        Guna2TileButton38.Name = "Guna2TileButton38"
        Guna2TileButton38.Size = New Size(25, 25)
        Guna2TileButton38.TabIndex = 337
        ToolTip1.SetToolTip(Guna2TileButton38, "Silicone demand")
        Guna2TileButton39.BackColor = Color.Green
        Guna2TileButton39.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton39.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton39.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton39.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton39.FillColor = Color.Transparent
        Guna2TileButton39.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton39.ForeColor = Color.White
        Guna2TileButton39.ImageOffset = New Point(1, 0)
        Guna2TileButton39.Location = New Point(91, 249)
        Guna2TileButton39.Name = "Guna2TileButton39"
        Guna2TileButton39.Size = New Size(15, 15)
        Guna2TileButton39.TabIndex = 339
        ToolTip1.SetToolTip(Guna2TileButton39, "Silicone demand")
        Guna2TileButton44.BackColor = Color.Maroon
        Guna2TileButton44.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton44.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton44.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton44.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton44.FillColor = Color.Transparent
        Guna2TileButton44.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton44.ForeColor = Color.White
        Guna2TileButton44.Image = My.Resources.Resources.factory_60px
        Guna2TileButton44.ImageOffset = New Point(1, 0)
        Guna2TileButton44.Location = New Point(271, 48)
        Guna2TileButton44.Name = "Guna2TileButton44"
        Guna2TileButton44.Size = New Size(25, 25)
        Guna2TileButton44.TabIndex = 341
        ToolTip1.SetToolTip(Guna2TileButton44, "Indicates of there is a factory at this location. It will glow green if there is " & "one.")
        Guna2TileButton1.BackColor = Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Guna2TileButton1.Cursor = Cursors.Hand
        Guna2TileButton1.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton1.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton1.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton1.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton1.FillColor = Color.Transparent
        Guna2TileButton1.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton1.ForeColor = Color.White
        Guna2TileButton1.Image = My.Resources.Resources.silicone
        Guna2TileButton1.ImageOffset = New Point(1, 0)
        Guna2TileButton1.Location = New Point(273, 122)
        Guna2TileButton1.Name = "Guna2TileButton1"
        Guna2TileButton1.Size = New Size(25, 25)
        Guna2TileButton1.TabIndex = 339
        ToolTip1.SetToolTip(Guna2TileButton1, "Silicone Metal Storage")
        Guna2TileButton46.BackColor = Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Guna2TileButton46.Cursor = Cursors.Hand
        Guna2TileButton46.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton46.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton46.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton46.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton46.FillColor = Color.Transparent
        Guna2TileButton46.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton46.ForeColor = Color.White
        Guna2TileButton46.Image = My.Resources.Resources.computer_chips
        Guna2TileButton46.ImageOffset = New Point(1, 0)
        Guna2TileButton46.Location = New Point(273, 152)
        Guna2TileButton46.Name = "Guna2TileButton46"
        Guna2TileButton46.Size = New Size(25, 25)
        Guna2TileButton46.TabIndex = 338
        ToolTip1.SetToolTip(Guna2TileButton46, "Computer Chips factory storage")
        Guna2TileButton47.BackColor = Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Guna2TileButton47.Cursor = Cursors.Hand
        Guna2TileButton47.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton47.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton47.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton47.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton47.FillColor = Color.Transparent
        Guna2TileButton47.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton47.ForeColor = Color.White
        Guna2TileButton47.Image = My.Resources.Resources.metal
        Guna2TileButton47.ImageOffset = New Point(1, 0)
        Guna2TileButton47.Location = New Point(273, 93)
        Guna2TileButton47.Name = "Guna2TileButton47"
        Guna2TileButton47.Size = New Size(25, 25)
        Guna2TileButton47.TabIndex = 338
        ToolTip1.SetToolTip(Guna2TileButton47, "Factory Metal Storage")
        Guna2TileButton53.BackColor = Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Guna2TileButton53.Cursor = Cursors.Hand
        Guna2TileButton53.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton53.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton53.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton53.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton53.FillColor = Color.Transparent
        Guna2TileButton53.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton53.ForeColor = Color.White
        Guna2TileButton53.Image = My.Resources.Resources.wood
        Guna2TileButton53.ImageOffset = New Point(1, 0)
        Guna2TileButton53.Location = New Point(273, 209)
        Guna2TileButton53.Name = "Guna2TileButton53"
        Guna2TileButton53.Size = New Size(25, 25)
        Guna2TileButton53.TabIndex = 338
        ToolTip1.SetToolTip(Guna2TileButton53, "Wood factory storage")
        Guna2TileButton54.BackColor = Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Guna2TileButton54.Cursor = Cursors.Hand
        Guna2TileButton54.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton54.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton54.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton54.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton54.FillColor = Color.Transparent
        Guna2TileButton54.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton54.ForeColor = Color.White
        Guna2TileButton54.Image = My.Resources.Resources.goods
        Guna2TileButton54.ImageOffset = New Point(1, 0)
        Guna2TileButton54.Location = New Point(273, 181)
        Guna2TileButton54.Name = "Guna2TileButton54"
        Guna2TileButton54.Size = New Size(25, 25)
        Guna2TileButton54.TabIndex = 338
        ToolTip1.SetToolTip(Guna2TileButton54, "Goods factory storage")
        Guna2TileButton55.BackColor = Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(29, Byte), Integer))
        Guna2TileButton55.Cursor = Cursors.Hand
        Guna2TileButton55.DisabledState.BorderColor = Color.DarkGray
        Guna2TileButton55.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2TileButton55.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2TileButton55.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2TileButton55.FillColor = Color.Transparent
        Guna2TileButton55.Font = New Font("Segoe UI", 9.0!)
        Guna2TileButton55.ForeColor = Color.White
        Guna2TileButton55.Image = My.Resources.Resources.rubber
        Guna2TileButton55.ImageOffset = New Point(1, 0)
        Guna2TileButton55.Location = New Point(274, 236)
        Guna2TileButton55.Name = "Guna2TileButton55"
        Guna2TileButton55.Size = New Size(25, 25)
        Guna2TileButton55.TabIndex = 338
        ToolTip1.SetToolTip(Guna2TileButton55, "Rubber factory storage")
        Guna2HtmlLabel28.BackColor = Color.Transparent
        Guna2HtmlLabel28.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel28.ForeColor = Color.White
        Guna2HtmlLabel28.Location = New Point(273, 3)
        Guna2HtmlLabel28.Name = "Guna2HtmlLabel28"
        Guna2HtmlLabel28.Size = New Size(101, 20)
        Guna2HtmlLabel28.TabIndex = 342
        Guna2HtmlLabel28.Text = "Factory Storage:"
        ToolTip1.SetToolTip(Guna2HtmlLabel28, "Factory storages are private storages and can only be delivered to but cannot be" & " taken from. If a resources is demanded here, it will be taken by the factory whe" & "n unloading at the airport.")
        Guna2Button5.Animated = True
        Guna2Button5.AutoRoundedCorners = True
        Guna2Button5.BorderRadius = 16
        Guna2Button5.DisabledState.BorderColor = Color.DarkGray
        Guna2Button5.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button5.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2Button5.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2Button5.Font = New Font("Segoe UI", 9.0!)
        Guna2Button5.ForeColor = Color.White
        Guna2Button5.Location = New Point(153, 130)
        Guna2Button5.Name = "Guna2Button5"
        Guna2Button5.Size = New Size(136, 35)
        Guna2Button5.TabIndex = 11
        Guna2Button5.Text = "Manual Transfer"
        ToolTip1.SetToolTip(Guna2Button5, "Click here to manually move your aircraft to your desired destination. This will " & "activate paxsim flight.")
        Guna2Button2.Animated = True
        Guna2Button2.AutoRoundedCorners = True
        Guna2Button2.BorderRadius = 16
        Guna2Button2.DisabledState.BorderColor = Color.DarkGray
        Guna2Button2.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button2.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2Button2.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2Button2.Font = New Font("Segoe UI", 9.0!)
        Guna2Button2.ForeColor = Color.White
        Guna2Button2.Location = New Point(296, 130)
        Guna2Button2.Name = "Guna2Button2"
        Guna2Button2.Size = New Size(136, 35)
        Guna2Button2.TabIndex = 5
        Guna2Button2.Text = "Refuse Transfer"
        ToolTip1.SetToolTip(Guna2Button2, "Close this popup")
        Guna2Button1.Animated = True
        Guna2Button1.AutoRoundedCorners = True
        Guna2Button1.BorderRadius = 16
        Guna2Button1.DisabledState.BorderColor = Color.DarkGray
        Guna2Button1.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button1.DisabledState.FillColor = Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Guna2Button1.DisabledState.ForeColor = Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Guna2Button1.Font = New Font("Segoe UI", 9.0!)
        Guna2Button1.ForeColor = Color.White
        Guna2Button1.Location = New Point(9, 130)
        Guna2Button1.Name = "Guna2Button1"
        Guna2Button1.Size = New Size(136, 35)
        Guna2Button1.TabIndex = 4
        Guna2Button1.Text = "Accept Transfer"
        ToolTip1.SetToolTip(Guna2Button1, "Click here to accept automatic transfer.")
        Guna2Panel1.BackColor = Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Guna2Panel1.Controls.Add(Guna2HtmlLabel24)
        Guna2Panel1.Controls.Add(Guna2TileButton4)
        Guna2Panel1.Controls.Add(silicone_tile)
        Guna2Panel1.Controls.Add(metal_tile)
        Guna2Panel1.Controls.Add(Guna2HtmlLabel21)
        Guna2Panel1.Controls.Add(Label3)
        Guna2Panel1.Controls.Add(Guna2TileButton3)
        Guna2Panel1.Controls.Add(wood_tile)
        Guna2Panel1.Controls.Add(seafood_tile)
        Guna2Panel1.Controls.Add(Guna2TileButton2)
        Guna2Panel1.Controls.Add(consumables_tile)
        Guna2Panel1.Controls.Add(medical_tile)
        Guna2Panel1.Controls.Add(furniture_tile)
        Guna2Panel1.Controls.Add(goods_tile)
        Guna2Panel1.Controls.Add(ring_tile)
        Guna2Panel1.Controls.Add(rubber_tile)
        Guna2Panel1.Controls.Add(computer_tile)
        Guna2Panel1.Location = New Point(-7, 0)
        Guna2Panel1.Name = "Guna2Panel1"
        Guna2Panel1.Size = New Size(1126, 77)
        Guna2Panel1.TabIndex = 102
        Guna2HtmlLabel21.AutoSize = False
        Guna2HtmlLabel21.BackColor = Color.Transparent
        Guna2HtmlLabel21.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel21.ForeColor = Color.White
        Guna2HtmlLabel21.Location = New Point(250, 3)
        Guna2HtmlLabel21.Name = "Guna2HtmlLabel21"
        Guna2HtmlLabel21.Size = New Size(590, 20)
        Guna2HtmlLabel21.TabIndex = 308
        Guna2HtmlLabel21.Text = "(1) Click on the resource below to get storage location"
        Guna2HtmlLabel21.TextAlignment = ContentAlignment.MiddleCenter
        Label3.AutoSize = True
        Label3.Font = New Font("Segoe UI", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = Color.White
        Label3.Location = New Point(13, 5)
        Label3.Name = "Label3"
        Label3.Size = New Size(183, 17)
        Label3.TabIndex = 129
        Label3.Text = "Your Current Location: <icao>"
        Guna2HtmlLabel13.AutoSize = False
        Guna2HtmlLabel13.BackColor = Color.Transparent
        Guna2HtmlLabel13.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel13.ForeColor = Color.White
        Guna2HtmlLabel13.Location = New Point(544, 71)
        Guna2HtmlLabel13.Name = "Guna2HtmlLabel13"
        Guna2HtmlLabel13.Size = New Size(97, 20)
        Guna2HtmlLabel13.TabIndex = 316
        Guna2HtmlLabel13.Text = "0"
        Guna2HtmlLabel12.AutoSize = False
        Guna2HtmlLabel12.BackColor = Color.Transparent
        Guna2HtmlLabel12.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel12.ForeColor = Color.White
        Guna2HtmlLabel12.Location = New Point(544, 135)
        Guna2HtmlLabel12.Name = "Guna2HtmlLabel12"
        Guna2HtmlLabel12.Size = New Size(94, 20)
        Guna2HtmlLabel12.TabIndex = 314
        Guna2HtmlLabel12.Text = "0"
        Guna2HtmlLabel9.AutoSize = False
        Guna2HtmlLabel9.BackColor = Color.Transparent
        Guna2HtmlLabel9.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel9.ForeColor = Color.White
        Guna2HtmlLabel9.Location = New Point(544, 103)
        Guna2HtmlLabel9.Name = "Guna2HtmlLabel9"
        Guna2HtmlLabel9.Size = New Size(97, 20)
        Guna2HtmlLabel9.TabIndex = 312
        Guna2HtmlLabel9.Text = "0"
        Guna2HtmlLabel6.AutoSize = False
        Guna2HtmlLabel6.BackColor = Color.Transparent
        Guna2HtmlLabel6.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel6.ForeColor = Color.White
        Guna2HtmlLabel6.Location = New Point(408, 135)
        Guna2HtmlLabel6.Name = "Guna2HtmlLabel6"
        Guna2HtmlLabel6.Size = New Size(100, 20)
        Guna2HtmlLabel6.TabIndex = 310
        Guna2HtmlLabel6.Text = "0"
        Guna2HtmlLabel10.BackColor = Color.Transparent
        Guna2HtmlLabel10.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel10.ForeColor = Color.White
        Guna2HtmlLabel10.Location = New Point(15, 153)
        Guna2HtmlLabel10.Name = "Guna2HtmlLabel10"
        Guna2HtmlLabel10.Size = New Size(66, 20)
        Guna2HtmlLabel10.TabIndex = 111
        Guna2HtmlLabel10.Text = "Cargo Arr:"
        cargo_arrivals.AutoSize = False
        cargo_arrivals.BackColor = Color.Transparent
        cargo_arrivals.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        cargo_arrivals.ForeColor = Color.White
        cargo_arrivals.Location = New Point(145, 154)
        cargo_arrivals.Name = "cargo_arrivals"
        cargo_arrivals.Size = New Size(197, 20)
        cargo_arrivals.TabIndex = 112
        cargo_arrivals.Text = "0"
        Guna2HtmlLabel8.BackColor = Color.Transparent
        Guna2HtmlLabel8.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Guna2HtmlLabel8.ForeColor = Color.White
        Guna2HtmlLabel8.Location = New Point(15, 127)
        Guna2HtmlLabel8.Name = "Guna2HtmlLabel8"
        Guna2HtmlLabel8.Size = New Size(71, 20)
        Guna2HtmlLabel8.TabIndex = 109
        Guna2HtmlLabel8.Text = "Cargo Dep:"
        cargo_departures.AutoSize = False
        cargo_departures.BackColor = Color.Transparent
        cargo_departures.Font = New Font("Nunito", 9.749999!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        cargo_departures.ForeColor = Color.White
        cargo_departures.Location = New Point(145, 128)
        cargo_departures.Name = "cargo_departures"
        cargo_departures.Size = New Size(197, 20)
        cargo_departures.TabIndex = 110
        cargo_departures.Text = "0"
        Guna2Panel2.BackColor = Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Guna2Panel2.Controls.Add(home_btn)
        Guna2Panel2.Controls.Add(cargo_arrivals)
        Guna2Panel2.Controls.Add(cargo_departures)
        Guna2Panel2.Controls.Add(MetroLabel1)
        Guna2Panel2.Controls.Add(Guna2TileButton38)
        Guna2Panel2.Controls.Add(Guna2TileButton35)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel13)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel12)
        Guna2Panel2.Controls.Add(Guna2TileButton36)
        Guna2Panel2.Controls.Add(Guna2TileButton33)
        Guna2Panel2.Controls.Add(Guna2TileButton34)
        Guna2Panel2.Controls.Add(orig_seafood)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel9)
        Guna2Panel2.Controls.Add(orig_lux)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel6)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel10)
        Guna2Panel2.Controls.Add(orig_wood)
        Guna2Panel2.Controls.Add(orign_metal)
        Guna2Panel2.Controls.Add(furniture)
        Guna2Panel2.Controls.Add(orig_goods)
        Guna2Panel2.Controls.Add(orig_chip)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel8)
        Guna2Panel2.Controls.Add(seafood)
        Guna2Panel2.Controls.Add(orig_consumables)
        Guna2Panel2.Controls.Add(wood)
        Guna2Panel2.Controls.Add(orig_med)
        Guna2Panel2.Controls.Add(laxury)
        Guna2Panel2.Controls.Add(medical)
        Guna2Panel2.Controls.Add(orig_furniture)
        Guna2Panel2.Controls.Add(metals)
        Guna2Panel2.Controls.Add(goods)
        Guna2Panel2.Controls.Add(orig_silicone)
        Guna2Panel2.Controls.Add(consumables)
        Guna2Panel2.Controls.Add(computer_chips)
        Guna2Panel2.Controls.Add(iatalabel)
        Guna2Panel2.Controls.Add(icaolabel)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel5)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel3)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel1)
        Guna2Panel2.Controls.Add(runway)
        Guna2Panel2.Controls.Add(silicone)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel11)
        Guna2Panel2.Controls.Add(airportname)
        Guna2Panel2.Controls.Add(Guna2HtmlLabel14)
        Guna2Panel2.Controls.Add(city)
        Guna2Panel2.Location = New Point(236, 6)
        Guna2Panel2.Name = "Guna2Panel2"
    End Sub

End Class
