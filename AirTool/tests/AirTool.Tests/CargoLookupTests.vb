Imports Xunit

Public Class CargoLookupTests

    <Fact>
    Public Sub CargoLookupBuildsItsWholeLayout()
        ' Using disposes the form and its controls at the end; the form is never shown, so the
        ' test checks only what exists once it is constructed.
        Using form As New Global.AirTool.cargo_lookup()
            ' Assert.Equal compares the two sequences in order, so the tab pages must appear in
            ' exactly this order, matched by Name rather than caption.
            Assert.Equal({"airport_info", "Resources_airports", "factory_locations"},
                         form.Guna2TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Name))
            Assert.Same(form, form.Guna2TabControl1.Parent)
            Assert.Same(form, form.departure.Parent)
            Assert.Same(form, form.transferWindow.Parent)
            ' The Same checks pin the nesting: for example, airportname and orig_chip sit on
            ' Guna2Panel2, which in turn sits on the airport_info page.
            Assert.Same(form.airport_info, form.Guna2Panel2.Parent)
            Assert.Same(form.Guna2Panel2, form.airportname.Parent)
            Assert.Same(form.Guna2Panel2, form.orig_chip.Parent)
            Assert.Same(form.Resources_airports, form.myMap.Parent)
            Assert.Same(form.Resources_airports, form.departurepanel.Parent)
            Assert.Same(form.destinationpanel, form.listview_demand.Parent)
            Assert.Same(form.Panel3, form.ComboBox2.Parent)
            Assert.Equal(13, form.listview_demand.Columns.Count)
            Dim tiles = {form.computer_tile, form.consumables_tile, form.furniture_tile, form.goods_tile, form.medical_tile,
                         form.metal_tile, form.ring_tile, form.seafood_tile, form.silicone_tile, form.wood_tile, form.rubber_tile}
            For Each tile In tiles
                Assert.Same(form.Guna2Panel1, tile.Parent)
                ' A tile with no image fails here with a NullReferenceException rather than an
                ' assertion message.
                Assert.Equal(New Drawing.Size(16, 16), tile.Image.Size)
            Next
            Assert.Same(Global.AirTool.My.Resources.Resources.wood, form.wood_tile.Image)
        End Using
    End Sub
End Class
