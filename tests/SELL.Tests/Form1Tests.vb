''' <summary>The sales screen: search, pricing, cart and confirm, then the rules they rest on.</summary>
Public Class Form1Tests

    ''' <summary>A nine-part discount chain longer than the sconto columns (50 characters).</summary>
    Private Const TooLongDiscount As String = "12.50+12.50+12.50+12.50+12.50+12.50+12.50+12.50+12.50"

    ''' <summary>
    ''' Reads column 0 of every result row and skips the grid's empty new row, so assertions compare
    ''' only article codes.
    ''' </summary>
    Private Shared Function Codes(f As Global.SELL.Form1) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Button5 opens the text search, and Enter in TextBox3 runs it; afterwards Panel1 is hidden.
    ''' </summary>
    Private Shared Sub Search(f As Global.SELL.Form1, text As String)
        Click(f.Button5)
        f.TextBox3.Text = text
        Key(f.TextBox3, Keys.Enter)
    End Sub

    <Fact>
    Public Sub OpenLoadsTheCustomersCart()
        Catalogue()
        CartLine("A001", "Pasta di semola", "3", "1.20", "10", "4")
        ' The C002 line is not loaded: the grid holds the one C001 line plus its empty new row.
        Sql("INSERT INTO carrello (cliente,prodotto,quantita,prezzo) VALUES ('C002','A002','1','7.50')")
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Assert.Equal(2, f.DataGridView2.Rows.Count)
                 Assert.Equal("A001", f.DataGridView2.Rows(0).Cells(1).Value)
                 ' 3.24 is 3 × 1.20 less 10%, the net total before VAT.
                 Assert.Equal("3.24", f.Label41.Text)
                 Assert.True(f.Button18.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub FullListIsTheYearOfSetting1AndSetting21KeepsStock()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button11)
                 Assert.Equal({"A001", "A002", "A004"}, Codes(f))
                 ' With disponibili set to SI, Button25 zeroes Label31, Label4 and Label32, runs
                 ' Button1's search and leaves only A001; the Finally restores NO for the other
                 ' tests.
                 Sql("UPDATE config SET disponibili='SI'")
                 Try
                     Click(f.Button25)
                     Assert.Equal({"A001"}, Codes(f))
                 Finally
                     Sql("UPDATE config SET disponibili='NO'")
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub TextSearchFindsByDescription()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Search(f, "olio")
                 Assert.False(f.Panel1.Visible)
                 Assert.Equal({"A002"}, Codes(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub GoodsGroupsOpenSubgroupsThenSearchTheirArticles()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 ' Panel2 gets one button per goods group, named by its code, plus CHIUDI;
                 ' clicking a group replaces them with its subgroups, and clicking a subgroup
                 ' hides the panel and lists its articles.
                 Click(f.Button4)
                 Assert.Equal({"01", "02", "CHIUDI"}, f.Panel2.Controls.Cast(Of Control)().Select(Function(c) c.Name).ToArray())
                 Click(f.Panel2.Controls("01"))
                 Assert.Equal({"0101", "0102", "CHIUDI"}, f.Panel2.Controls.Cast(Of Control)().Select(Function(c) c.Name).ToArray())
                 Click(f.Panel2.Controls("0101"))
                 Assert.False(f.Panel2.Visible)
                 Assert.Equal({"A001"}, Codes(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub ArticleDetailShowsPhotoLastPriceAndStock()
        Catalogue()
        Sql("INSERT INTO oc_corpo (rifdoc,cliente,prodotto,prezzo,SCONTO) VALUES ('C001 old','C001','A001','1.10','5')")
        ' NGB_ANNO is the current year − 2025 + 1, the same number Button24 computes from setting
        ' 1 = 2025, so its stock query finds this row.
        Sql("INSERT INTO IMP_artp_qta (CKY_ART,NGB_ANNO,NMP_INV,NMP_CAR,NMP_SCAR) VALUES ('A001',?,10,5,3)", Date.Now.Year - 2025 + 1)
        ' With the row above, Label26 is 10 + 5 − 3 = 12, and Label30 adds 20 − 3 − 2 to it for
        ' 27.
        Sql("INSERT INTO IMP_artp_ordi (CKY_ART,NMP_DISP,NMP_IMP,NMP_ORD) VALUES ('A001',20,3,2)")
        Sql("INSERT INTO IMP_artm_vid (CKY_ART,NMP_VEN1,NMP_VEN2,NMP_VEN3) VALUES ('A001',1.5,2.5,3.5)")
        Sql("INSERT INTO IMP_vidad (CKY_ART,CDS_VID1,CDS_VID2) VALUES ('A001','X','Y')")
        ' The photo is stored under the code Label9 shows for A001, 8001, and PictureBox1 then
        ' holds an image.
        Using bmp As New Drawing.Bitmap(4, 4)
            bmp.Save(IO.Path.Combine(Run, "foto", "8001.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Search(f, "pasta")
                 Assert.Equal({"A001", "Pasta di semola", "8001", "4"}, {f.Label3.Text, f.Label2.Text, f.Label9.Text, f.Label48.Text})
                 Assert.NotNull(f.PictureBox1.BackgroundImage)
                 ' The last oc_corpo line for C001 and A001 supplies the last price and discount,
                 ' which also prefill TextBox6 and TextBox2.
                 Assert.Equal("Prezzo: 1.10 Sconto: 5% ", f.Label33.Text)
                 Assert.Equal({"1.10", "5"}, {f.TextBox6.Text, f.TextBox2.Text})
                 ' inventory + loaded - unloaded, then + available - committed - ordered
                 Assert.Equal({"12", "27"}, {f.Label26.Text, f.Label30.Text})
                 ' Label15, Label18 and Label19 show the three NMP_VEN values, and Label24 joins
                 ' the two CDS_VID texts into XY.
                 Assert.Equal({"1.5", "2.5", "3.5", "XY"}, {f.Label15.Text, f.Label18.Text, f.Label19.Text, f.Label24.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub MovingBetweenArticlesShowsEachListPrice()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button11)
                 f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
                 ' Button16 and Right in TextBox1 each step one article forward, while Left in
                 ' TextBox2 and Button17 each step one back, so from A004 the two back steps reach
                 ' A001.
                 Click(f.Button16)
                 Assert.Equal({"A002", "7.50"}, {f.Label3.Text, f.Label7.Text})
                 Key(f.TextBox1, Keys.Right)
                 Assert.Equal({"A004", "100"}, {f.Label3.Text, f.Label7.Text})
                 Key(f.TextBox2, Keys.Left)
                 Click(f.Button17)
                 Assert.Equal("A001", f.Label3.Text)
                 ' Choosing a grid row loads that article too, with TextBox6 taking its list
                 ' price.
                 f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
                 Assert.Equal({"A002", "7.50", "7.50"}, {f.Label3.Text, f.Label7.Text, f.TextBox6.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub PricingALineShowsNetAndWithVat()
        Catalogue()
        ' A002's price is stored with a decimal comma for the check further down.
        Sql("UPDATE prodotti SET NMP_PREZZO='7,50' WHERE CKY_ART='A002'")
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Search(f, "sale")
                 f.TextBox1.Text = "2"
                 f.TextBox2.Text = "10+5"
                 ' 104.31 is 85.5 plus 22% VAT.
                 Assert.Equal({"€ 85.5", "€ 104.31"}, {f.Label8.Text, f.Label51.Text})
                 f.TextBox6.Text = "8"
                 ' Label45 is the unit price with VAT: 8 × 1.22 = 9.76.
                 Assert.Equal("€ 9.76", f.Label45.Text)
                 ' A quantity that is not a number leaves the price to show.
                 f.TextBox1.Text = "tre"
                 Raise(f.TextBox6, "OnValidating", New ComponentModel.CancelEventArgs())
                 ' 6.84 is 8 × 0.90 × 0.95, one unit with 10+5 applied as 10% then 5%, not as 15%.
                 Assert.Equal("€ 6.84", f.Label8.Text)
                 ' A list price written with a decimal comma keeps its cents, on the line and in the cart.
                 Search(f, "olio")
                 f.TextBox1.Text = "1"
                 f.TextBox2.Text = ""
                 Assert.Equal("€ 7.5", f.Label8.Text)
                 Click(f.Button3)
                 Assert.Equal("7.50", f.Label41.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub AddToCartSavesTheCartAndTotals()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Search(f, "pasta")
                 f.TextBox1.Text = "3"
                 f.TextBox2.Text = "10"
                 Click(f.Button3)
                 Assert.Equal({"C001", "A001", "Pasta di semola", "6", "3", "1.20", "10", "4"},
                              f.DataGridView2.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)).ToArray())
                 ' The VAT is 4% of 3.24 = 0.1296, rounded to 0.13, for a total of 3.37.
                 Assert.Equal({"3.24", "0.13", "3.37"}, {f.Label41.Text, f.Label36.Text, f.Label46.Text})
                 Assert.Equal("3", Sql("SELECT quantita FROM carrello WHERE cliente='C001' AND prodotto='A001' AND sconto='10'"))
                 ' A save that fails on its first line (a discount longer than its column) says so
                 ' and keeps the stored cart.
                 Search(f, "olio")
                 f.TextBox1.Text = "1"
                 Click(f.Button3)
                 Search(f, "pasta")
                 f.TextBox1.Text = "3"
                 f.TextBox2.Text = TooLongDiscount
                 Click(f.Button3)
                 Assert.Contains("sconto", Messages.Single())
                 ' The A002 line added in between was stored with an empty discount, and the
                 ' failed overwrite left A001 at discount 10.
                 Assert.Equal("A001 10,A002 ", Sql("SELECT GROUP_CONCAT(CONCAT_WS(' ',prodotto,sconto) ORDER BY id) FROM carrello WHERE cliente='C001'"))
             End Sub)
    End Sub

    <Fact>
    Public Sub CartMovesDeletesDiscountsAndSavesOnClose()
        Catalogue()
        CartLine("A001", "Pasta", "1", "10", "", "22")
        CartLine("A002", "Olio", "1", "20", "10", "22")
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button7)
                 Assert.True(f.Panel3.Visible)
                 ' 28.00 is 10 plus 20 less 10%, that is 10 + 18, and 22% of it is 6.16.
                 Assert.Equal({"28.00", "6.16", "34.16"}, {f.Label41.Text, f.Label36.Text, f.Label46.Text})
                 f.DataGridView2.CurrentCell = f.DataGridView2.Rows(0).Cells(0)
                 ' Button2 and Button22 move the current cell one line down and then back up.
                 Click(f.Button2)
                 Assert.Equal(1, f.DataGridView2.CurrentCell.RowIndex)
                 Click(f.Button22)
                 Assert.Equal(0, f.DataGridView2.CurrentCell.RowIndex)
                 f.TextBox5.Text = "5"
                 ' Enter in TextBox5 appends its discount to every line, so an empty discount
                 ' becomes 5 and 10 becomes 10+5.
                 Key(f.TextBox5, Keys.Enter)
                 Assert.Equal({"5", "10+5"}, {f.DataGridView2.Rows(0).Cells(6).Value, f.DataGridView2.Rows(1).Cells(6).Value})
                 Click(f.Button26)
                 Assert.Equal("A002", f.DataGridView2.Rows(0).Cells(1).Value)
                 ' Button26 deleted the current line, A001; 17.10 is 20 × 0.90 × 0.95.
                 Assert.Equal("17.10", f.Label41.Text)
                 Key(f.DataGridView2, Keys.Escape)
                 Assert.False(f.Panel3.Visible)
                 ' Escape hides the panel and writes the cart back, so the stored discount is the
                 ' edited 10+5.
                 Assert.Equal("10+5", Sql("SELECT GROUP_CONCAT(sconto) FROM carrello WHERE cliente='C001'"))
                 ' Deleting the last line empties the stored cart too.
                 Click(f.Button7)
                 f.DataGridView2.CurrentCell = f.DataGridView2.Rows(1).Cells(0)
                 f.DataGridView2.CurrentCell = f.DataGridView2.Rows(0).Cells(0)
                 Click(f.Button26)
                 Key(f.DataGridView2, Keys.Escape)
                 Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM carrello WHERE cliente='C001'")))
             End Sub)
    End Sub

    <Fact>
    Public Sub PaymentTermsSetCodeAndDiscount()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button7)
                 ' After Button7, ComboBox1 holds the single payment term as
                 ' code-description;discount.
                 Assert.Equal({"RB-30gg;3"}, f.ComboBox1.Items.Cast(Of String)().ToArray())
                 f.ComboBox1.SelectedIndex = 0
                 ' Selecting it splits the text at - and ;, so the code goes to Label70 and the
                 ' discount to TextBox5, the box whose Enter spreads a discount over the cart.
                 Assert.Equal({"RB", "3"}, {f.Label70.Text, f.TextBox5.Text})
                 f.ComboBox1.Items.Add("CONTANTI")
                 f.ComboBox1.SelectedIndex = 1
                 ' An item with no - sets the code to 0, and with no ; TextBox5 keeps its 3.
                 Assert.Equal("0", f.Label70.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ConfirmWritesTheOrderAndEmptiesTheStoredCart()
        Catalogue()
        CartLine("A001", "Pasta", "2", "1.20", "10", "4")
        CartLine("A002", "Olio", "1", "7.50", "", "22")
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button7)
                 f.ComboBox1.SelectedIndex = 0
                 f.TextBox8.Text = "consegna lunedì"
                 ' A line that fails (a discount longer than its column) saves no part of the order.
                 f.DataGridView2.Rows(1).Cells(6).Value = TooLongDiscount
                 Answer(DialogResult.Yes)
                 Click(f.Button12)
                 Assert.Contains("SCONTO", Messages.Last())
                 Assert.True(f.Visible)
                 Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM oc_testata")))
                 f.DataGridView2.Rows(1).Cells(6).Value = ""
                 Answer(DialogResult.Yes)
                 Click(f.Button12)
                 Assert.Equal("Ordine salvato Correttamente", Messages.Last())
                 ' A successful confirm shows its message and hides the form.
                 Assert.False(f.Visible)
             End Sub)
        ' 11.40 is the total with VAT: net 2.16 + 7.50 = 9.66, plus VAT 0.0864 + 1.65 rounded once
        ' to 1.74; the payment code RB came from Label70.
        Assert.Equal("C001|NO|consegna lunedì|RB|11.40", Sql("SELECT CONCAT_WS('|',cliente,export,note,pagamento,totale) FROM oc_testata"))
        Assert.Equal("A001 2 10,A002 1 ", Sql("SELECT GROUP_CONCAT(CONCAT_WS(' ',prodotto,quantita,SCONTO) ORDER BY ID) FROM oc_corpo WHERE rifdoc=(SELECT rifdoc FROM oc_testata)"))
        ' No cart lines remain stored after the confirm.
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM carrello")))
    End Sub

    <Fact>
    Public Sub RememberedSelectionReloadsAndReselects()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button11)
                 f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
                 Click(f.Button16)
                 Search(f, "olio")
                 ' Button19 brings the three-article list back and makes A002 current again.
                 Click(f.Button19)
                 Assert.Equal({"A001", "A002", "A004"}, Codes(f))
                 Assert.Equal("A002", f.Label3.Text)
             End Sub)
    End Sub

    ' Rules

    <Fact>
    Public Sub DiscountCommaCountsAndVatTakesTheUnroundedPrice()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Search(f, "sale")
                 f.TextBox1.Text = "1"
                 f.TextBox2.Text = "10,5"
                 Assert.Equal("€ 89.5", f.Label8.Text)
                 f.TextBox2.Text = ""
                 f.TextBox6.Text = "0.995"
                 Raise(f.TextBox6, "OnValidated")
                 ' VAT is taken on the unrounded 0.995: 0.995 × 1.22 = 1.2139 gives 1.21, while
                 ' the shown net of 1 would give 1.22.
                 Assert.Equal({"€ 1", "€ 1.21"}, {f.Label8.Text, f.Label51.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub CartTotalsRoundEachLineAndTheVatOnce()
        Catalogue()
        CartLine("A001", "Pasta", "1", "8.554", "", "22")
        CartLine("A002", "Olio", "1", "8.554", "", "22")
        OnUi(Sub()
                 Dim f = OpenForm1()
                 ' 17.10 comes from rounding each 8.554 line to 8.55 before adding, where summing
                 ' first would give 17.11; 20.86 is 17.10 + 3.76.
                 Assert.Equal({"17.10", "3.76", "20.86"}, {f.Label41.Text, f.Label36.Text, f.Label46.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub SearchIsSkippedOnlyWhileLabel4IsNotBelowLabel32()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button11)
                 ' Button11 leaves Label4 at 1 and Label32 at 3, while Button25 resets both to 0
                 ' before calling Button1.
                 Assert.Equal({"1", "3"}, {f.Label4.Text, f.Label32.Text})
                 Click(f.Button1)
                 Assert.Equal(3, Codes(f).Length)
                 f.Label4.Text = "3"
                 Click(f.Button1)
                 ' With Label4 at 3, no longer below Label32, Button1 leaves the result grid
                 ' empty.
                 Assert.Empty(Codes(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub AddingTheSameArticleOverwritesAndBadInputAddsNothing()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button3)
                 Assert.Equal("Articolo non selezionato...azione non possibile!!!", Messages.Single())
                 ' The single row is the grid's empty new row, so nothing was added.
                 Assert.Equal(1, f.DataGridView2.Rows.Count)
                 Search(f, "pasta")
                 For Each q In {"0", "tre"}
                     f.TextBox1.Text = q
                     Click(f.Button3)
                 Next
                 ' Quantities 0 and tre add no line either.
                 Assert.Equal(1, f.DataGridView2.Rows.Count)
                 f.TextBox1.Text = "2"
                 Key(f.TextBox1, Keys.F12)
                 f.TextBox1.Text = "5"
                 f.TextBox2.Text = "20"
                 Key(f.TextBox2, Keys.F12)
                 ' F12 in TextBox1 or TextBox2 adds as Button3 does, and the second add of A001
                 ' overwrites its line with 5 and 20 instead of adding another.
                 Assert.Equal(2, f.DataGridView2.Rows.Count)
                 Assert.Equal({"5", "20"}, {CStr(f.DataGridView2.Rows(0).Cells(4).Value), CStr(f.DataGridView2.Rows(0).Cells(6).Value)})
             End Sub)
    End Sub

    <Fact>
    Public Sub ConfirmWithAnEmptyCartIsRefused()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Answer(DialogResult.Yes)
                 Click(f.Button12)
                 ' An empty cart is refused with its message, the form stays open and no order
                 ' header is written.
                 Assert.Equal("ATTENZIONE CARRELLO VUOTO", Messages.Last())
                 Assert.True(f.Visible)
             End Sub)
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM oc_testata")))
    End Sub

    <Fact>
    Public Sub ReloadWithoutARememberedSelectionSaysSo()
        Catalogue()
        OnUi(Sub()
                 Dim f = OpenForm1()
                 Click(f.Button19)
                 Assert.Equal("Att. Nessuna selezione memorizzata", Messages.Single())
             End Sub)
    End Sub
End Class
