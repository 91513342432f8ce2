<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cargo_lookup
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
        Me.components = New System.ComponentModel.Container()
        Me.orig_wood = New Guna.UI2.WinForms.Guna2TileButton()
        Me.orig_lux = New Guna.UI2.WinForms.Guna2TileButton()
        Me.orig_seafood = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton22 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton23 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton24 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton25 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton26 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton27 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton28 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton29 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton30 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton31 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton9 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton13 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton14 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton15 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton16 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton17 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton18 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton19 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton20 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton21 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.rubber_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton2 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton3 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton4 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton5 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton6 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton7 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton8 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton10 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton11 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton12 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton32 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton33 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton34 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton35 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton36 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton40 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton41 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton42 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton43 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton45 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton48 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton49 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton50 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton51 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton52 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton37 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton38 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton39 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton44 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton1 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton46 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton47 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton53 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton54 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2TileButton55 = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2HtmlLabel28 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2HtmlLabel24 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.silicone_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.metal_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2HtmlLabel21 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.wood_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.seafood_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.consumables_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.medical_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.furniture_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.goods_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.ring_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.computer_tile = New Guna.UI2.WinForms.Guna2TileButton()
        Me.Guna2HtmlLabel13 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel12 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel9 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel6 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel10 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.cargo_arrivals = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel8 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.cargo_departures = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2Panel2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.home_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.orign_metal = New Guna.UI2.WinForms.Guna2TileButton()
        Me.furniture = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.orig_goods = New Guna.UI2.WinForms.Guna2TileButton()
        Me.orig_chip = New Guna.UI2.WinForms.Guna2TileButton()
        Me.seafood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.orig_consumables = New Guna.UI2.WinForms.Guna2TileButton()
        Me.wood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.orig_med = New Guna.UI2.WinForms.Guna2TileButton()
        Me.laxury = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.medical = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.orig_furniture = New Guna.UI2.WinForms.Guna2TileButton()
        Me.metals = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.goods = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.orig_silicone = New Guna.UI2.WinForms.Guna2TileButton()
        Me.consumables = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.computer_chips = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.iatalabel = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.icaolabel = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel5 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel3 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel1 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.runway = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.silicone = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel11 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.airportname = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel14 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.city = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.myMap = New GMap.NET.WindowsForms.GMapControl()
        Me.destinationpanel = New System.Windows.Forms.Panel()
        Me.MetroLabel5 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Guna2VSeparator1 = New Guna.UI2.WinForms.Guna2VSeparator()
        Me.d_seats = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_tires = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_wood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_goods = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_chips = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_medical = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_engine = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_rubber = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_luxury = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_seafood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_consumables = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_metal = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_furniture = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.d_silicone = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.fact_rubber = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.fact_goods = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.fact_wood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.fact_metals = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.fact_chips = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.fact_silicone = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel16 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.listview_demand = New System.Windows.Forms.ListView()
        Me.Guna2HtmlLabel15 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.Destination = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.listview_othercargo = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.Guna2HtmlLabel7 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.departurepanel = New System.Windows.Forms.Panel()
        Me.Guna2HtmlLabel2 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sel_seat = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_engine = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_tyre = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_rubber = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_wood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_luxury = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_goods = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_computer = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_seafood = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_consumables = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_med = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_furniture = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_metal = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.sel_silicone = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2TabControl1 = New Guna.UI2.WinForms.Guna2TabControl()
        Me.airport_info = New System.Windows.Forms.TabPage()
        Me.Resources_airports = New System.Windows.Forms.TabPage()
        Me.factory_locations = New System.Windows.Forms.TabPage()
        Me.Guna2HtmlLabel20 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2HtmlLabel23 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Guna2HtmlLabel22 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Guna2HtmlLabel17 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.Guna2HtmlLabel4 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.ComboBox2 = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.req_rubber = New System.Windows.Forms.Label()
        Me.req_goods = New System.Windows.Forms.Label()
        Me.req_wood = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.req_consumables = New System.Windows.Forms.Label()
        Me.req_metals = New System.Windows.Forms.Label()
        Me.req_chips = New System.Windows.Forms.Label()
        Me.req_silicone = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Guna2HtmlLabel19 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.Guna2HtmlLabel18 = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.factoryname = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.fac_consumables = New System.Windows.Forms.ColumnHeader()
        Me.chips = New System.Windows.Forms.ColumnHeader()
        Me.fac_goods = New System.Windows.Forms.ColumnHeader()
        Me.fac_med = New System.Windows.Forms.ColumnHeader()
        Me.fac_luxury = New System.Windows.Forms.ColumnHeader()
        Me.fac_furniture = New System.Windows.Forms.ColumnHeader()
        Me.fac_tyres = New System.Windows.Forms.ColumnHeader()
        Me.fac_aviation = New System.Windows.Forms.ColumnHeader()
        Me.fac_seats = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.mineID = New System.Windows.Forms.ColumnHeader()
        Me.mineicao = New System.Windows.Forms.ColumnHeader()
        Me.mine_silicone = New System.Windows.Forms.ColumnHeader()
        Me.mine_metal = New System.Windows.Forms.ColumnHeader()
        Me.mine_seafood = New System.Windows.Forms.ColumnHeader()
        Me.Mine_wood = New System.Windows.Forms.ColumnHeader()
        Me.Mine_rubber = New System.Windows.Forms.ColumnHeader()
        Me.Factory_id = New System.Windows.Forms.ColumnHeader()
        Me.type_of_factory = New System.Windows.Forms.ColumnHeader()
        Me.factory_icao = New System.Windows.Forms.ColumnHeader()
        Me.f_consu = New System.Windows.Forms.ColumnHeader()
        Me.f_chips = New System.Windows.Forms.ColumnHeader()
        Me.f_goods = New System.Windows.Forms.ColumnHeader()
        Me.f_med_tech = New System.Windows.Forms.ColumnHeader()
        Me.f_luxury = New System.Windows.Forms.ColumnHeader()
        Me.f_furniture = New System.Windows.Forms.ColumnHeader()
        Me.f_tyres = New System.Windows.Forms.ColumnHeader()
        Me.f_rubber = New System.Windows.Forms.ColumnHeader()
        Me.f_avionics = New System.Windows.Forms.ColumnHeader()
        Me.f_engines = New System.Windows.Forms.ColumnHeader()
        Me.f_seats = New System.Windows.Forms.ColumnHeader()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.transferWindow = New System.Windows.Forms.Panel()
        Me.transfer_time = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.transfer_cost = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.transfer_destination = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.transfer_origin = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.transfer_title = New Guna.UI2.WinForms.Guna2HtmlLabel()
        Me.departure = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Guna2Panel1.SuspendLayout()
        Me.Guna2Panel2.SuspendLayout()
        Me.destinationpanel.SuspendLayout()
        Me.departurepanel.SuspendLayout()
        Me.Guna2TabControl1.SuspendLayout()
        Me.airport_info.SuspendLayout()
        Me.Resources_airports.SuspendLayout()
        Me.factory_locations.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.transferWindow.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'silicone_tile
        '
        Me.silicone_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.silicone_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.silicone_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.silicone_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.silicone_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.silicone_tile.FillColor = System.Drawing.Color.Transparent
        Me.silicone_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.silicone_tile.ForeColor = System.Drawing.Color.White
        Me.silicone_tile.Image = Global.AirTool.My.Resources.Resources.silicone
        Me.silicone_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.silicone_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.silicone_tile.Location = New System.Drawing.Point(15, 33)
        Me.silicone_tile.Name = "silicone_tile"
        Me.silicone_tile.Size = New System.Drawing.Size(35, 35)
        Me.silicone_tile.TabIndex = 300
        Me.ToolTip1.SetToolTip(Me.silicone_tile, "Silicone in storage")
        '
        'metal_tile
        '
        Me.metal_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.metal_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.metal_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.metal_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.metal_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.metal_tile.FillColor = System.Drawing.Color.Transparent
        Me.metal_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.metal_tile.ForeColor = System.Drawing.Color.White
        Me.metal_tile.Image = Global.AirTool.My.Resources.Resources.metal
        Me.metal_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.metal_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.metal_tile.Location = New System.Drawing.Point(77, 33)
        Me.metal_tile.Name = "metal_tile"
        Me.metal_tile.Size = New System.Drawing.Size(35, 35)
        Me.metal_tile.TabIndex = 301
        Me.ToolTip1.SetToolTip(Me.metal_tile, "Metals in storage")
        '
        'wood_tile
        '
        Me.wood_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wood_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.wood_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.wood_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.wood_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.wood_tile.FillColor = System.Drawing.Color.Transparent
        Me.wood_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.wood_tile.ForeColor = System.Drawing.Color.White
        Me.wood_tile.Image = Global.AirTool.My.Resources.Resources.wood
        Me.wood_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.wood_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.wood_tile.Location = New System.Drawing.Point(139, 33)
        Me.wood_tile.Name = "wood_tile"
        Me.wood_tile.Size = New System.Drawing.Size(35, 35)
        Me.wood_tile.TabIndex = 302
        Me.ToolTip1.SetToolTip(Me.wood_tile, "Wood in storage")
        '
        'seafood_tile
        '
        Me.seafood_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.seafood_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.seafood_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.seafood_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.seafood_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.seafood_tile.FillColor = System.Drawing.Color.Transparent
        Me.seafood_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.seafood_tile.ForeColor = System.Drawing.Color.White
        Me.seafood_tile.Image = Global.AirTool.My.Resources.Resources.seafood
        Me.seafood_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.seafood_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.seafood_tile.Location = New System.Drawing.Point(201, 33)
        Me.seafood_tile.Name = "seafood_tile"
        Me.seafood_tile.Size = New System.Drawing.Size(35, 35)
        Me.seafood_tile.TabIndex = 303
        Me.ToolTip1.SetToolTip(Me.seafood_tile, "Seafood in storage")
        '
        'computer_tile
        '
        Me.computer_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.computer_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.computer_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.computer_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.computer_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.computer_tile.FillColor = System.Drawing.Color.Transparent
        Me.computer_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.computer_tile.ForeColor = System.Drawing.Color.White
        Me.computer_tile.Image = Global.AirTool.My.Resources.Resources.computer_chips
        Me.computer_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.computer_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.computer_tile.Location = New System.Drawing.Point(331, 33)
        Me.computer_tile.Name = "computer_tile"
        Me.computer_tile.Size = New System.Drawing.Size(35, 35)
        Me.computer_tile.TabIndex = 304
        Me.ToolTip1.SetToolTip(Me.computer_tile, "Computer chips in storage")
        '
        'consumables_tile
        '
        Me.consumables_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.consumables_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.consumables_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.consumables_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.consumables_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.consumables_tile.FillColor = System.Drawing.Color.Transparent
        Me.consumables_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.consumables_tile.ForeColor = System.Drawing.Color.White
        Me.consumables_tile.Image = Global.AirTool.My.Resources.Resources.consumables
        Me.consumables_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.consumables_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.consumables_tile.Location = New System.Drawing.Point(399, 33)
        Me.consumables_tile.Name = "consumables_tile"
        Me.consumables_tile.Size = New System.Drawing.Size(35, 35)
        Me.consumables_tile.TabIndex = 305
        Me.ToolTip1.SetToolTip(Me.consumables_tile, "Consumables in storage")
        '
        'goods_tile
        '
        Me.goods_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.goods_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.goods_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.goods_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.goods_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.goods_tile.FillColor = System.Drawing.Color.Transparent
        Me.goods_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.goods_tile.ForeColor = System.Drawing.Color.White
        Me.goods_tile.Image = Global.AirTool.My.Resources.Resources.goods
        Me.goods_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.goods_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.goods_tile.Location = New System.Drawing.Point(467, 33)
        Me.goods_tile.Name = "goods_tile"
        Me.goods_tile.Size = New System.Drawing.Size(35, 35)
        Me.goods_tile.TabIndex = 306
        Me.ToolTip1.SetToolTip(Me.goods_tile, "Goods in storage")
        '
        'medical_tile
        '
        Me.medical_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.medical_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.medical_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.medical_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.medical_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.medical_tile.FillColor = System.Drawing.Color.Transparent
        Me.medical_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.medical_tile.ForeColor = System.Drawing.Color.White
        Me.medical_tile.Image = Global.AirTool.My.Resources.Resources.medical
        Me.medical_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.medical_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.medical_tile.Location = New System.Drawing.Point(535, 33)
        Me.medical_tile.Name = "medical_tile"
        Me.medical_tile.Size = New System.Drawing.Size(35, 35)
        Me.medical_tile.TabIndex = 307
        Me.ToolTip1.SetToolTip(Me.medical_tile, "Medical equipment in storage")
        '
        'furniture_tile
        '
        Me.furniture_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.furniture_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.furniture_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.furniture_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.furniture_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.furniture_tile.FillColor = System.Drawing.Color.Transparent
        Me.furniture_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.furniture_tile.ForeColor = System.Drawing.Color.White
        Me.furniture_tile.Image = Global.AirTool.My.Resources.Resources.furniture
        Me.furniture_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.furniture_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.furniture_tile.Location = New System.Drawing.Point(603, 33)
        Me.furniture_tile.Name = "furniture_tile"
        Me.furniture_tile.Size = New System.Drawing.Size(35, 35)
        Me.furniture_tile.TabIndex = 310
        Me.ToolTip1.SetToolTip(Me.furniture_tile, "Furniture in storage")
        '
        'ring_tile
        '
        Me.ring_tile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ring_tile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.ring_tile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.ring_tile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.ring_tile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.ring_tile.FillColor = System.Drawing.Color.Transparent
        Me.ring_tile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ring_tile.ForeColor = System.Drawing.Color.White
        Me.ring_tile.Image = Global.AirTool.My.Resources.Resources.jewelry
        Me.ring_tile.ImageOffset = New System.Drawing.Point(1, 0)
        Me.ring_tile.ImageSize = New System.Drawing.Size(30, 30)
        Me.ring_tile.Location = New System.Drawing.Point(671, 33)
        Me.ring_tile.Name = "ring_tile"
        Me.ring_tile.Size = New System.Drawing.Size(35, 35)
        Me.ring_tile.TabIndex = 312
        Me.ToolTip1.SetToolTip(Me.ring_tile, "Luxury items in storage")
        '
        'Guna2HtmlLabel11
        '
        Me.Guna2HtmlLabel11.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel11.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel11.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel11.Location = New System.Drawing.Point(19, 13)
        Me.Guna2HtmlLabel11.Name = "Guna2HtmlLabel11"
        Me.Guna2HtmlLabel11.Size = New System.Drawing.Size(55, 20)
        Me.Guna2HtmlLabel11.TabIndex = 103
        Me.Guna2HtmlLabel11.Text = "Airport:"
        '
        'airportname
        '
        Me.airportname.AutoSize = False
        Me.airportname.BackColor = System.Drawing.Color.Transparent
        Me.airportname.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.airportname.ForeColor = System.Drawing.Color.White
        Me.airportname.Location = New System.Drawing.Point(85, 13)
        Me.airportname.Name = "airportname"
        Me.airportname.Size = New System.Drawing.Size(268, 20)
        Me.airportname.TabIndex = 104
        Me.airportname.Text = "N/A"
        '
        'Guna2HtmlLabel14
        '
        Me.Guna2HtmlLabel14.BackColor = System.Drawing.Color.Transparent
        Me.Guna2HtmlLabel14.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guna2HtmlLabel14.ForeColor = System.Drawing.Color.White
        Me.Guna2HtmlLabel14.Location = New System.Drawing.Point(19, 39)
        Me.Guna2HtmlLabel14.Name = "Guna2HtmlLabel14"
        Me.Guna2HtmlLabel14.Size = New System.Drawing.Size(32, 20)
        Me.Guna2HtmlLabel14.TabIndex = 105
        Me.Guna2HtmlLabel14.Text = "City:"
        '
        'city
        '
        Me.city.AutoSize = False
        Me.city.BackColor = System.Drawing.Color.Transparent
        Me.city.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.city.ForeColor = System.Drawing.Color.White
        Me.city.Location = New System.Drawing.Point(85, 39)
        Me.city.Name = "city"
        Me.city.Size = New System.Drawing.Size(268, 20)
        Me.city.TabIndex = 106
        Me.city.Text = "N/A"
        '
        'orig_silicone
        '
        Me.orig_silicone.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_silicone.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_silicone.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orig_silicone.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orig_silicone.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orig_silicone.FillColor = System.Drawing.Color.Transparent
        Me.orig_silicone.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orig_silicone.ForeColor = System.Drawing.Color.White
        Me.orig_silicone.Image = Global.AirTool.My.Resources.Resources.silicone
        Me.orig_silicone.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orig_silicone.Location = New System.Drawing.Point(376, 39)
        Me.orig_silicone.Name = "orig_silicone"
        Me.orig_silicone.Size = New System.Drawing.Size(25, 25)
        Me.orig_silicone.TabIndex = 117
        Me.ToolTip1.SetToolTip(Me.orig_silicone, "Silicone demand")
        '
        'orig_furniture
        '
        Me.orig_furniture.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_furniture.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_furniture.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orig_furniture.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orig_furniture.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orig_furniture.FillColor = System.Drawing.Color.Transparent
        Me.orig_furniture.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orig_furniture.ForeColor = System.Drawing.Color.White
        Me.orig_furniture.Image = Global.AirTool.My.Resources.Resources.furniture
        Me.orig_furniture.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orig_furniture.Location = New System.Drawing.Point(513, 39)
        Me.orig_furniture.Name = "orig_furniture"
        Me.orig_furniture.Size = New System.Drawing.Size(25, 25)
        Me.orig_furniture.TabIndex = 118
        Me.ToolTip1.SetToolTip(Me.orig_furniture, "furniture demand")
        '
        'orig_med
        '
        Me.orig_med.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_med.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_med.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orig_med.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orig_med.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orig_med.FillColor = System.Drawing.Color.Transparent
        Me.orig_med.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orig_med.ForeColor = System.Drawing.Color.White
        Me.orig_med.Image = Global.AirTool.My.Resources.Resources.medical
        Me.orig_med.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orig_med.Location = New System.Drawing.Point(513, 163)
        Me.orig_med.Name = "orig_med"
        Me.orig_med.Size = New System.Drawing.Size(25, 25)
        Me.orig_med.TabIndex = 119
        Me.ToolTip1.SetToolTip(Me.orig_med, "medical equiptment demand")
        '
        'orig_consumables
        '
        Me.orig_consumables.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_consumables.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_consumables.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orig_consumables.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orig_consumables.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orig_consumables.FillColor = System.Drawing.Color.Transparent
        Me.orig_consumables.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orig_consumables.ForeColor = System.Drawing.Color.White
        Me.orig_consumables.Image = Global.AirTool.My.Resources.Resources.consumables
        Me.orig_consumables.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orig_consumables.Location = New System.Drawing.Point(376, 163)
        Me.orig_consumables.Name = "orig_consumables"
        Me.orig_consumables.Size = New System.Drawing.Size(25, 25)
        Me.orig_consumables.TabIndex = 120
        Me.ToolTip1.SetToolTip(Me.orig_consumables, "consumables demand")
        '
        'orig_chip
        '
        Me.orig_chip.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_chip.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_chip.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orig_chip.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orig_chip.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orig_chip.FillColor = System.Drawing.Color.Transparent
        Me.orig_chip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orig_chip.ForeColor = System.Drawing.Color.White
        Me.orig_chip.Image = Global.AirTool.My.Resources.Resources.computer_chips
        Me.orig_chip.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orig_chip.Location = New System.Drawing.Point(376, 194)
        Me.orig_chip.Name = "orig_chip"
        Me.orig_chip.Size = New System.Drawing.Size(25, 25)
        Me.orig_chip.TabIndex = 121
        Me.ToolTip1.SetToolTip(Me.orig_chip, "computer chip demand")
        '
        'orig_goods
        '
        Me.orig_goods.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_goods.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_goods.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orig_goods.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orig_goods.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orig_goods.FillColor = System.Drawing.Color.Transparent
        Me.orig_goods.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orig_goods.ForeColor = System.Drawing.Color.White
        Me.orig_goods.Image = Global.AirTool.My.Resources.Resources.goods
        Me.orig_goods.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orig_goods.Location = New System.Drawing.Point(376, 225)
        Me.orig_goods.Name = "orig_goods"
        Me.orig_goods.Size = New System.Drawing.Size(25, 25)
        Me.orig_goods.TabIndex = 122
        Me.ToolTip1.SetToolTip(Me.orig_goods, "goods demand")
        '
        'orign_metal
        '
        Me.orign_metal.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orign_metal.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orign_metal.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.orign_metal.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.orign_metal.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.orign_metal.FillColor = System.Drawing.Color.Transparent
        Me.orign_metal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.orign_metal.ForeColor = System.Drawing.Color.White
        Me.orign_metal.Image = Global.AirTool.My.Resources.Resources.metal
        Me.orign_metal.ImageOffset = New System.Drawing.Point(1, 0)
        Me.orign_metal.Location = New System.Drawing.Point(376, 101)
        Me.orign_metal.Name = "orign_metal"
        Me.orign_metal.Size = New System.Drawing.Size(25, 25)
        Me.orign_metal.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.orign_metal, "metals demand")
        '
        'silicone
        '
        Me.silicone.AutoSize = False
        Me.silicone.BackColor = System.Drawing.Color.Transparent
        Me.silicone.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.silicone.ForeColor = System.Drawing.Color.White
        Me.silicone.Location = New System.Drawing.Point(408, 40)
        Me.silicone.Name = "silicone"
        Me.silicone.Size = New System.Drawing.Size(100, 20)
        Me.silicone.TabIndex = 300
        Me.silicone.Text = "0"
        '
        'wood
        '
        Me.wood.AutoSize = False
        Me.wood.BackColor = System.Drawing.Color.Transparent
        Me.wood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wood.ForeColor = System.Drawing.Color.White
        Me.wood.Location = New System.Drawing.Point(408, 71)
        Me.wood.Name = "wood"
        Me.wood.Size = New System.Drawing.Size(100, 20)
        Me.wood.TabIndex = 301
        Me.wood.Text = "0"
        '
        'metals
        '
        Me.metals.AutoSize = False
        Me.metals.BackColor = System.Drawing.Color.Transparent
        Me.metals.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.metals.ForeColor = System.Drawing.Color.White
        Me.metals.Location = New System.Drawing.Point(408, 102)
        Me.metals.Name = "metals"
        Me.metals.Size = New System.Drawing.Size(100, 20)
        Me.metals.TabIndex = 302
        Me.metals.Text = "0"
        '
        'consumables
        '
        Me.consumables.AutoSize = False
        Me.consumables.BackColor = System.Drawing.Color.Transparent
        Me.consumables.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.consumables.ForeColor = System.Drawing.Color.White
        Me.consumables.Location = New System.Drawing.Point(408, 164)
        Me.consumables.Name = "consumables"
        Me.consumables.Size = New System.Drawing.Size(100, 20)
        Me.consumables.TabIndex = 303
        Me.consumables.Text = "0"
        '
        'computer_chips
        '
        Me.computer_chips.AutoSize = False
        Me.computer_chips.BackColor = System.Drawing.Color.Transparent
        Me.computer_chips.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.computer_chips.ForeColor = System.Drawing.Color.White
        Me.computer_chips.Location = New System.Drawing.Point(408, 195)
        Me.computer_chips.Name = "computer_chips"
        Me.computer_chips.Size = New System.Drawing.Size(100, 20)
        Me.computer_chips.TabIndex = 304
        Me.computer_chips.Text = "0"
        '
        'goods
        '
        Me.goods.AutoSize = False
        Me.goods.BackColor = System.Drawing.Color.Transparent
        Me.goods.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.goods.ForeColor = System.Drawing.Color.White
        Me.goods.Location = New System.Drawing.Point(408, 226)
        Me.goods.Name = "goods"
        Me.goods.Size = New System.Drawing.Size(100, 20)
        Me.goods.TabIndex = 305
        Me.goods.Text = "0"
        '
        'furniture
        '
        Me.furniture.AutoSize = False
        Me.furniture.BackColor = System.Drawing.Color.Transparent
        Me.furniture.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.furniture.ForeColor = System.Drawing.Color.White
        Me.furniture.Location = New System.Drawing.Point(544, 40)
        Me.furniture.Name = "furniture"
        Me.furniture.Size = New System.Drawing.Size(97, 20)
        Me.furniture.TabIndex = 306
        Me.furniture.Text = "0"
        '
        'medical
        '
        Me.medical.AutoSize = False
        Me.medical.BackColor = System.Drawing.Color.Transparent
        Me.medical.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical.ForeColor = System.Drawing.Color.White
        Me.medical.Location = New System.Drawing.Point(544, 164)
        Me.medical.Name = "medical"
        Me.medical.Size = New System.Drawing.Size(97, 20)
        Me.medical.TabIndex = 307
        Me.medical.Text = "0"
        '
        'laxury
        '
        Me.laxury.AutoSize = False
        Me.laxury.BackColor = System.Drawing.Color.Transparent
        Me.laxury.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.laxury.ForeColor = System.Drawing.Color.White
        Me.laxury.Location = New System.Drawing.Point(544, 195)
        Me.laxury.Name = "laxury"
        Me.laxury.Size = New System.Drawing.Size(97, 20)
        Me.laxury.TabIndex = 308
        Me.laxury.Text = "0"
        '
        'seafood
        '
        Me.seafood.AutoSize = False
        Me.seafood.BackColor = System.Drawing.Color.Transparent
        Me.seafood.Font = New System.Drawing.Font("Nunito", 9.749999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seafood.ForeColor = System.Drawing.Color.White
        Me.seafood.Location = New System.Drawing.Point(544, 226)
        Me.seafood.Name = "seafood"
        Me.seafood.Size = New System.Drawing.Size(97, 20)
        Me.seafood.TabIndex = 309
        Me.seafood.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(437, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = "Departure:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Teal
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(581, 92)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 136
        Me.Button1.Text = "Search"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'orig_wood
        '
        Me.orig_wood.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.orig_wood.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.orig_wood.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        InitializeTileButtons()
        InitializeStoragePanel()
        InitializeAirportPanels()
        InitializeFactoriesAndTransfer()
    End Sub

    Friend WithEvents orig_wood As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents orig_lux As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents orig_seafood As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton22 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton23 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton24 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton25 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton26 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton27 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton28 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton29 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton30 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton31 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton9 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton13 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton14 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton15 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton16 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton17 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton18 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton19 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton20 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton21 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents rubber_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton2 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton3 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton4 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton5 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton6 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton7 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton8 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton10 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton11 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton12 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton32 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton33 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton34 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton35 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton36 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton40 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton41 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton42 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton43 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton45 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton48 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton49 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton50 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton51 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton52 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton37 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton38 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton39 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton44 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton1 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton46 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton47 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton53 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton54 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2TileButton55 As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2HtmlLabel28 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2Button5 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Guna2HtmlLabel24 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents silicone_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents metal_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2HtmlLabel21 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents wood_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents seafood_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents consumables_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents medical_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents furniture_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents goods_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents ring_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents computer_tile As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents Guna2HtmlLabel13 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel12 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel9 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel6 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel10 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents cargo_arrivals As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel8 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents cargo_departures As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2Panel2 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents home_btn As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents orign_metal As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents furniture As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents orig_goods As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents orig_chip As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents seafood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents orig_consumables As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents wood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents orig_med As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents laxury As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents medical As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents orig_furniture As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents metals As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents goods As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents orig_silicone As Guna.UI2.WinForms.Guna2TileButton
    Friend WithEvents consumables As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents computer_chips As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents iatalabel As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents icaolabel As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel5 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel3 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel1 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents runway As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents silicone As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel11 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents airportname As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel14 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents city As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents myMap As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents destinationpanel As System.Windows.Forms.Panel
    Friend WithEvents MetroLabel5 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Guna2VSeparator1 As Guna.UI2.WinForms.Guna2VSeparator
    Friend WithEvents d_seats As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_tires As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_wood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_goods As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_chips As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_medical As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_engine As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_rubber As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_luxury As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_seafood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_consumables As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_metal As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_furniture As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents d_silicone As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents fact_rubber As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents fact_goods As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents fact_wood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents fact_metals As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents fact_chips As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents fact_silicone As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel16 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents listview_demand As System.Windows.Forms.ListView
    Friend WithEvents Guna2HtmlLabel15 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Destination As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents listview_othercargo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Guna2HtmlLabel7 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents departurepanel As System.Windows.Forms.Panel
    Friend WithEvents Guna2HtmlLabel2 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sel_seat As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_engine As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_tyre As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_rubber As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_wood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_luxury As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_goods As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_computer As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_seafood As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_consumables As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_med As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_furniture As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_metal As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents sel_silicone As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2TabControl1 As Guna.UI2.WinForms.Guna2TabControl
    Friend WithEvents airport_info As System.Windows.Forms.TabPage
    Friend WithEvents Resources_airports As System.Windows.Forms.TabPage
    Friend WithEvents factory_locations As System.Windows.Forms.TabPage
    Friend WithEvents Guna2HtmlLabel20 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2HtmlLabel23 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Guna2HtmlLabel22 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Guna2HtmlLabel17 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents Guna2HtmlLabel4 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents ComboBox2 As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents req_rubber As System.Windows.Forms.Label
    Friend WithEvents req_goods As System.Windows.Forms.Label
    Friend WithEvents req_wood As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents req_consumables As System.Windows.Forms.Label
    Friend WithEvents req_metals As System.Windows.Forms.Label
    Friend WithEvents req_chips As System.Windows.Forms.Label
    Friend WithEvents req_silicone As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Guna2HtmlLabel19 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents Guna2HtmlLabel18 As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents factoryname As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_consumables As System.Windows.Forms.ColumnHeader
    Friend WithEvents chips As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_goods As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_med As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_luxury As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_furniture As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_tyres As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_aviation As System.Windows.Forms.ColumnHeader
    Friend WithEvents fac_seats As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mineID As System.Windows.Forms.ColumnHeader
    Friend WithEvents mineicao As System.Windows.Forms.ColumnHeader
    Friend WithEvents mine_silicone As System.Windows.Forms.ColumnHeader
    Friend WithEvents mine_metal As System.Windows.Forms.ColumnHeader
    Friend WithEvents mine_seafood As System.Windows.Forms.ColumnHeader
    Friend WithEvents Mine_wood As System.Windows.Forms.ColumnHeader
    Friend WithEvents Mine_rubber As System.Windows.Forms.ColumnHeader
    Friend WithEvents Factory_id As System.Windows.Forms.ColumnHeader
    Friend WithEvents type_of_factory As System.Windows.Forms.ColumnHeader
    Friend WithEvents factory_icao As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_consu As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_chips As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_goods As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_med_tech As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_luxury As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_furniture As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_tyres As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_rubber As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_avionics As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_engines As System.Windows.Forms.ColumnHeader
    Friend WithEvents f_seats As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents transferWindow As System.Windows.Forms.Panel
    Friend WithEvents transfer_time As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents transfer_cost As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents transfer_destination As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents transfer_origin As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents transfer_title As Guna.UI2.WinForms.Guna2HtmlLabel
    Friend WithEvents departure As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
