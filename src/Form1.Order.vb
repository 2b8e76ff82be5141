' Turns the cart grid into a stored order and drives the product picker that feeds it. Button19
' fills DataGridView1 from the prodotti table, filtered by year and goods group. Entering a row
' copies that product into the detail labels and TextBox6, and the TextBox6 handlers turn the
' typed price into a VAT-inclusive figure and normalise its decimal separator before TOTALI runs.
' Button12 writes DataGridView2 as one oc_testata header plus one oc_corpo line per row, then
' deletes the customer's carrello rows. The handlers pass values through label texts and the two
' grids' column positions, so changing a column order means changing every handler that reads it
' by index.
Imports System.Data.Odbc
Partial Public Class Form1

    ''' <summary>
    ''' Label45 shows the price from TextBox6 with the rate in Label48 added; GroupBox11 is shown
    ''' and hidden by Button18.
    ''' </summary>
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        Dim risp As MsgBoxResult
        risp = MsgBox("Hai scelto di Confermare il carrello e quindi di inviare un nuovo ordine. Vuoi Procedere con l' acquisto?", MsgBoxStyle.YesNo)
        If risp = MsgBoxResult.Yes Then
        Else
            Exit Sub
        End If
        Dim cons As Integer
        ' The grid's last row is not counted, here and in the insert loop below, so a grid that
        ' holds only one row is treated as an empty cart.
        cons = DataGridView2.Rows.Count - 1
        If cons <= 0 Then
            MsgBox("ATTENZIONE CARRELLO VUOTO", MsgBoxStyle.Critical)

            Exit Sub
        End If
        ' Declared before the Try, so that the Catch can close it and roll the order back.
        Dim conn As New OdbcConnection
        Try



            Dim cmd As OdbcCommand
            Dim str_SQL As String



            'DICHIARAZIONE VARIABILI TESTATA

            Dim tabella As String
            Dim rifdoc As String
            Dim cliente As String
            Dim data As String
            Dim totale As String
            Dim Export As String
            Dim note As String
            Dim pagamento As String

            'DICHIARAZIONE VARIABILI CORPO


            Dim prodotto As String
            Dim magazzino As String
            Dim quantita As String
            Dim prezzo As String
            Dim sct As String
            Dim descrizione As String
            Dim confezione As String


            '=======================CREAZIONE RIFDOC=============================================================

            tabella = "oc_testata"
            Dim database As String
            Dim server As String
            Dim user As String
            Dim psw As String


            ' Settings "10", "11", "13" and "14" supply server, database, user and password;
            ' Button19_Click reads the same four keys.
            server = Configurazione.CONFIG("10")
            database = Configurazione.CONFIG("11")
            user = Configurazione.CONFIG("13")
            psw = Configurazione.CONFIG("14")

            conn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & user & ";Password=" & psw & ";Option=3;"

            ' The order reference is built from the first cart row's column 0 and the current date
            ' and time.
            rifdoc = DataGridView2.Rows(0).Cells(0).Value + Date.Now
            ' data receives Date.Now as text in the current culture's format, and that text is
            ' what the header insert sends.
            data = Date.Now
            totale = Label46.Text
            Export = "NO"

            cliente = Label34.Text
            pagamento = Label70.Text
            note = TextBox8.Text
            ' The header takes its customer from Label34, its total from Label46 and its payment
            ' from Label70; export is always "NO".
            str_SQL = "insert INTO " & tabella & " " & "(rifdoc,cliente,data,totale,export,note,pagamento) VALUES (?,?,?,?,?,?,?)"
            ' The header and every line are written in one transaction. If one fails, the catch
            ' rolls them all back, shows the error and the form stays open.
            conn.Open()
            Dim transazione As OdbcTransaction = conn.BeginTransaction()
            cmd = New OdbcCommand(str_SQL, conn, transazione)
            cmd.Parameters.AddWithValue("rifdoc", If(rifdoc, ""))
            cmd.Parameters.AddWithValue("cliente", cliente)
            cmd.Parameters.AddWithValue("data", data)
            cmd.Parameters.AddWithValue("totale", totale)
            cmd.Parameters.AddWithValue("export", Export)
            cmd.Parameters.AddWithValue("note", note)
            cmd.Parameters.AddWithValue("pagamento", pagamento)
            Dim riga2 As Integer = cmd.ExecuteNonQuery()

            '================QUI INIZIA IL PEZZO CHE CI PERMETTE DI MEMORIZZARE LE RIGHE==========================

            tabella = "oc_corpo"
            Dim n_riga As Integer


            Dim cons1 As Integer
            cons1 = DataGridView2.Rows.Count - 1


            ' Rows 0 to Count-2 are written, and each becomes one oc_corpo line carrying the
            ' header's rifdoc, which is the only value joining lines to their header.
            For n_riga = 0 To cons1 - 1

                ' cliente is overwritten with each row's column 0. After the loop it holds the
                ' last written row's value, and that value, not Label34, picks the carrello rows
                ' deleted below.
                cliente = DataGridView2.Rows(n_riga).Cells(0).Value
                prodotto = DataGridView2.Rows(n_riga).Cells(1).Value
                descrizione = DataGridView2.Rows(n_riga).Cells(2).Value
                confezione = DataGridView2.Rows(n_riga).Cells(3).Value
                quantita = DataGridView2.Rows(n_riga).Cells(4).Value
                prezzo = DataGridView2.Rows(n_riga).Cells(5).Value
                sct = DataGridView2.Rows(n_riga).Cells(6).Value

                str_SQL = "insert INTO " & tabella & " " & "(rifdoc,cliente,prodotto,confezione,quantita,prezzo,SCONTO, descrizione,magazzino) VALUES (?,?,?,?,?,?,?,?,?)"

                cmd = New OdbcCommand(str_SQL, conn, transazione)
                ' If(x, "") sends an empty string wherever a cell value or variable is Nothing.
                cmd.Parameters.AddWithValue("rifdoc", If(rifdoc, ""))
                cmd.Parameters.AddWithValue("cliente", If(cliente, ""))
                cmd.Parameters.AddWithValue("prodotto", If(prodotto, ""))
                cmd.Parameters.AddWithValue("confezione", If(confezione, ""))
                cmd.Parameters.AddWithValue("quantita", If(quantita, ""))
                cmd.Parameters.AddWithValue("prezzo", If(prezzo, ""))
                cmd.Parameters.AddWithValue("SCONTO", If(sct, ""))
                cmd.Parameters.AddWithValue("descrizione", If(descrizione, ""))
                cmd.Parameters.AddWithValue("magazzino", If(magazzino, ""))
                riga2 = cmd.ExecuteNonQuery()
            Next
            transazione.Commit()
            conn.Close()


            ' The cart is cleared only after the commit, so a failed insert leaves the grid intact
            ' for another attempt.
            DataGridView2.Rows.Clear()
            Label4.Text = "0,00"


            '=======================CANCELLAZIONE TESTATA DAL CARRELLO=============================================================
            tabella = "carrello"

            conn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & user & ";Password=" & psw & ";Option=3;"

            ' This delete runs after the commit and outside the transaction. If it fails, the
            ' order is already stored, the catch shows the error, and the form stays open with an
            ' empty cart grid.
            str_SQL = "DELETE FROM " & tabella & " where CLIENTE = ?"
            conn.Open()
            cmd = New OdbcCommand(str_SQL, conn)
            cmd.Parameters.AddWithValue("CLIENTE", If(cliente, ""))
            Dim conferma As Integer = cmd.ExecuteNonQuery()
            conn.Close()


            MsgBox("Ordine salvato Correttamente", MsgBoxStyle.Information)
            ' The form closes only when both the order and the cart delete have succeeded.
            Me.Close()
        Catch ex As Exception
            conn.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        Try
            ' Enter in the price box moves the cursor to the quantity box, TextBox1.
            If e.KeyCode = Keys.Enter Then
                TextBox1.Focus()
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes Label45 on every edit of the price box, including the edits made by RowEnter and
    ''' by the Validating and Validated handlers.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            Dim var_sct As String
            Dim prezzoVAL As Decimal
            Dim cosec As Decimal

            var_sct = Label48.Text
            ' Val reads only the leading number and treats only "." as a decimal point, so "12,50"
            ' gives 12 while "12.50" gives 12.5. That is why Validating swaps commas for dots.
            prezzoVAL = Val(TextBox6.Text)
            ' Formatting to "0.00" and assigning the text back to the Decimal rounds the price to
            ' two decimals before the rate is applied.
            prezzoVAL = prezzoVAL.ToString("0.00")
            ' Label48 holds the rate loaded from the product's ALIQUOTA_IVA column. With price 10
            ' and rate "22" the result is 10 + 10 × 22 / 100 = 12.20. Any conversion failure is
            ' swallowed, and Label45 keeps its last text.
            cosec = prezzoVAL + (prezzoVAL * var_sct / 100)
            cosec = cosec.ToString("0.00")
            Label45.Text = "€ " & cosec

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Validating and Validated do the same work, so leaving the box swaps commas, copies the price
    ''' to Label7 and calls TOTALI twice; the second pass finds no commas left to replace.
    ''' </summary>
    Private Sub TextBox6_Validated(sender As Object, e As EventArgs) Handles TextBox6.Validated
        TextBox6.Text = Replace(TextBox6.Text, ",", ".")
        Label7.Text = TextBox6.Text
        TOTALI()

    End Sub

    Private Sub TextBox6_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox6.Validating
        TextBox6.Text = Replace(TextBox6.Text, ",", ".")
        Label7.Text = TextBox6.Text
        TOTALI()
    End Sub


    Private Sub Panel8_Paint(sender As Object, e As PaintEventArgs) Handles Panel8.Paint
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Loads the quantity and discount of a matching cart row into the entry boxes. It adds nothing to
    ''' the cart.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' se esiste stesso prodotto e provenienza se no zero

        Dim cliente As String
        Dim articolo As String
        Dim riga_r As Integer
        Dim quanti As Double
        Dim sconto As String

        cliente = Label34.Text 'CLIENTE
        articolo = Label3.Text  'CODICE
        quanti = Val(TextBox1.Text)
        sconto = TextBox2.Text
        ' The search covers every grid row, including the last row that the order save skips.
        riga_r = DataGridView2.Rows.Count

        Dim trovato As Boolean = False

        For n_riga = 0 To riga_r - 1

            ' A row matches when its product code (column 1) equals Label3 and its customer
            ' (column 0) equals Label34. The loop does not stop at a match, so with several
            ' matches the last one wins.
            If DataGridView2.Rows(n_riga).Cells(1).Value = articolo And DataGridView2.Rows(n_riga).Cells(0).Value = cliente Then
                trovato = True

                ' Columns 4 and 6 hold quantity and discount, the same positions Button12 writes
                ' as quantita and SCONTO.
                quanti = DataGridView2.Rows(n_riga).Cells(4).Value
                sconto = DataGridView2.Rows(n_riga).Cells(6).Value

            End If
        Next

        ' Without a match, both boxes keep what the user typed.
        If trovato = True Then

            TextBox1.Text = quanti
            TextBox2.Text = sconto

        Else


        End If


    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click

    End Sub

    ''' <summary>
    ''' Reloads the product grid with the filter last stored in Label53 and Label54, then restores
    ''' the row index held in Label55.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click

        Try
            DataGridView1.Rows.Clear()
            TextBox1.Text = ""
            Label8.Text = "€ 0,00"
            TextBox1.Focus()


            Dim conn As OdbcConnection
            Dim cmd As OdbcCommand
            Dim str_SQL As String
            Dim tabella As String
            Dim server As String
            Dim database As String
            Dim user As String
            Dim psw As String
            Dim rDR As OdbcDataReader
            Dim counter As Integer
            Dim annoolddays As Double

            Dim RIFERIMENTO As Object
            Dim DESCRIZIONE1 As Object
            Dim DESCRIZIONE2 As Object
            Dim CODICE As Object
            Dim UM As Object
            Dim CONFEZIONE As Object
            Dim GRUPPO As Object
            Dim MOLTIPLO As Object
            Dim DESCRIZIONE_GRUPPO As Object
            Dim ALIQUOTA_IVA As Object
            Dim PREZZO_LISTINO As Object
            Dim COSTO_ULTIMO As Object
            Dim COSTO_STANDARD As Object
            Dim quanti As Object
            Dim TOTPARZIALE As Object
            Dim Cprecedente As Object
            tabella = "prodotti"

            server = Configurazione.CONFIG("10")
            database = Configurazione.CONFIG("11")
            user = Configurazione.CONFIG("13")
            psw = Configurazione.CONFIG("14")

            Dim annoold = Configurazione.CONFIG("1")
            Dim razzo As Object


            razzo = Label4.Text

            conn = New OdbcConnection
            conn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & user & ";Password=" & psw & ";Option=3;"
            counter = Date.Now.Year

            ' With setting "1" equal to 1 the filter is the current year, with 2 the year before,
            ' and so on. Products with no NGB_ANNO are always included.
            annoolddays = counter - annoold + 1

            ' Label54 "-" means no stored selection. The handler then only warns and leaves the
            ' grid empty, since it was cleared above.
            If Label54.Text = "-" Then
                MsgBox("Att. Nessuna selezione memorizzata", MsgBoxStyle.Exclamation)
            Else


                ' "Filtro:" and "GrpMerc:" with group "0" list all products, as Button1 does;
                ' "GrpMerc:" with another group lists that group.
                If Label53.Text = "Filtro:" Or Label54.Text = "0" Then

                    str_SQL = "SELECT *  FROM " & tabella & " WHERE PRG_LISTINI=1 AND (NGB_ANNO = " & annoolddays & " OR NGB_ANNO IS NULL) ORDER BY CKY_MERC,CDS_ART"

                End If

                If Label53.Text = "GrpMerc:" Then
                    If Not Label54.Text = "0" Then

                        str_SQL = "SELECT *  FROM " & tabella & " WHERE (NGB_ANNO = " & annoolddays & " OR NGB_ANNO IS NULL) AND PRG_LISTINI=1 AND CKY_MERC LIKE ? ORDER BY CKY_MERC,CDS_ART "

                    End If

                End If


                conn.Open()
                cmd = New OdbcCommand(str_SQL, conn)
                ' The parameter is added only in the case that uses the LIKE query. The trailing
                ' "%" makes it a prefix match, so group "12" also matches "120".
                If Label53.Text = "GrpMerc:" And Not Label54.Text = "0" Then
                    cmd.Parameters.AddWithValue("CKY_MERC", Label54.Text & "%")
                End If
                rDR = cmd.ExecuteReader()

                ' Columns are read by position and column 10 is skipped. GetString throws on a
                ' database NULL; the outer Catch swallows that, ending the load with the rows read
                ' so far.
                While rDR.Read()

                    RIFERIMENTO = rDR.GetString(0)
                    DESCRIZIONE1 = rDR.GetString(1)
                    DESCRIZIONE2 = rDR.GetString(2)
                    CODICE = rDR.GetString(3)
                    UM = rDR.GetString(4)
                    CONFEZIONE = rDR.GetString(5)
                    GRUPPO = rDR.GetString(6)
                    MOLTIPLO = rDR.GetString(7)
                    DESCRIZIONE_GRUPPO = rDR.GetString(8)
                    ALIQUOTA_IVA = rDR.GetString(9)
                    PREZZO_LISTINO = rDR.GetString(11)
                    COSTO_ULTIMO = rDR.GetString(12)
                    COSTO_STANDARD = rDR.GetString(13)


                    quanti = 0
                    TOTPARZIALE = 0
                    Cprecedente = 0


                    ' The column order built here (reference, joined descriptions, code, unit,
                    ' group, VAT rate, pack, list price, last cost, standard cost) is what
                    ' RowEnter reads back by index.
                    DataGridView1.Rows.Add(RIFERIMENTO, DESCRIZIONE1 & DESCRIZIONE2, CODICE, UM, GRUPPO & " - " & DESCRIZIONE_GRUPPO, ALIQUOTA_IVA, CONFEZIONE, PREZZO_LISTINO, COSTO_ULTIMO, COSTO_STANDARD)


                End While

                ' After the loop these variables hold the last product read, so the detail labels
                ' show that product until the row selection below replaces them.
                Label3.Text = RIFERIMENTO
                Label2.Text = DESCRIZIONE1 + DESCRIZIONE2
                Label9.Text = CODICE
                Label7.Text = PREZZO_LISTINO
                TextBox6.Text = PREZZO_LISTINO
                Label1.Text = DESCRIZIONE_GRUPPO

                Label13.Text = GRUPPO & " - " & DESCRIZIONE_GRUPPO

                Label20.Text = CONFEZIONE
                Label48.Text = ALIQUOTA_IVA


                Label59.Text = "C.Ult.:" + COSTO_ULTIMO
                Label58.Text = "C.Std:" + COSTO_STANDARD

                PictureBox1.BackgroundImage = Nothing
                Try

                    ' The image path is relative to the working directory; a missing or unreadable
                    ' file leaves the picture empty.
                    PictureBox1.BackgroundImage = Image.FromFile("foto/" & CODICE & ".jpg")

                Catch

                End Try


                Label4.Text = razzo + 1
                Dim ritorno As String
                ritorno = Label55.Text
                Label4.Text = ritorno
                ' An index of zero or more from Label55 becomes the current row, which raises
                ' RowEnter and reloads the detail labels from that row. A negative value keeps the
                ' grid's own selection.
                If ritorno > 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(ritorno).Cells(0)

                End If

                If ritorno = 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(ritorno).Cells(0)
                End If


                ' Subtracting one leaves out the grid's last row, in the same way Button12 counts
                ' the cart.
                Label32.Text = DataGridView1.Rows.Count - 1

                Label29.Text = Label53.Text
                Label31.Text = Label54.Text
                conn.Close()

            End If


        Catch
        End Try

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub

    ''' <summary>
    ''' Copies the entered product row into the detail labels and the price box, and records its
    ''' index in Label4. Setting TextBox6 raises TextChanged, which recomputes Label45 from the rate
    ''' in Label48 at that moment.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter


        Dim riga As Integer
        Dim prezzo_listino As Object
        Dim codice As Object

        riga = e.RowIndex
        Label4.Text = riga
        With DataGridView1
            Label3.Text = .Rows(riga).Cells(0).Value
            Label2.Text = .Rows(riga).Cells(1).Value


            Label9.Text = .Rows(riga).Cells(2).Value
            ' In the layout Button19 builds, column 7 is the list price and column 5 is the VAT
            ' rate.
            prezzo_listino = .Rows(riga).Cells(7).Value
            Label7.Text = prezzo_listino
            TextBox6.Text = prezzo_listino
            Label1.Text = .Rows(riga).Cells(4).Value
            Label13.Text = .Rows(riga).Cells(4).Value


            Label20.Text = .Rows(riga).Cells(6).Value
            Label48.Text = .Rows(riga).Cells(5).Value

            codice = .Rows(riga).Cells(2).Value

        End With


        PictureBox1.BackgroundImage = Nothing
        Try

            ' FloralWhite is set only when the image loads; on failure the background colour stays
            ' as it was.
            PictureBox1.BackgroundImage = Image.FromFile("foto/" & codice & ".jpg")

            PictureBox1.BackColor = Color.FloralWhite


        Catch

        End Try
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click

        ' Each click flips GroupBox11 between shown and hidden.
        If GroupBox11.Visible = False Then
            GroupBox11.Visible = True

        Else
            GroupBox11.Visible = False
        End If
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        If Panel15.Visible = False Then

            Panel15.Visible = True
            ' Panel15 is moved to the same fixed spot each time it opens, and focus returns to the
            ' quantity box whether it opens or closes.
            Panel15.Location = New Point(724, 453)
            TextBox1.Focus()
        Else

            Panel15.Visible = False
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs)

    End Sub

End Class
