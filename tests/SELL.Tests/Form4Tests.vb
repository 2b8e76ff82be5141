''' <summary>The order history: list, lines, delete, re-mark, FTP send and the Access file's e-mail and warehouse send.</summary>
Public Class Form4Tests

    ''' <summary>
    ''' R1 and R2 are each the customer code joined to the order's date and time, and serve as
    ''' rifdoc in both oc_testata and oc_corpo. The send test expects R1 as the file name
    ''' "C00112_15_2026 10_00_00.csv", with every '/' and ':' turned into '_'.
    ''' </summary>
    Private Const R1 As String = "C00112/15/2026 10:00:00"
    Private Const R2 As String = "C00212/14/2026 09:30:00"

    ''' <summary>Order R1 of C001 not sent yet, with two lines; order R2 of C002 sent.</summary>
    Private Shared Sub Orders()
        ' Catalogue first empties oc_testata, oc_corpo and clienti, so every test starts from just
        ' these two orders and two customers.
        Catalogue()
        Sql("INSERT INTO clienti (CKY_CNT,CDS_CNT_RAGSOC) VALUES ('C001','Mario Rossi'),('C002','Anna Bianchi')")
        ' export 'NO' means not sent yet and 'SI' means sent. R1's note 'lunedì' and payment 'RB'
        ' are expected again in the header line of the sent CSV.
        Sql("INSERT INTO oc_testata (rifdoc,cliente,data,totale,export,note,pagamento) VALUES (?,'C001','12/15/2026 10:00:00','11.40','NO','lunedì','RB'),(?,'C002','12/14/2026 09:30:00','7.50','SI','','')", R1, R2)
        ' The second line leaves SCONTO empty, which the line grid shows as a trailing blank and
        ' the CSV as an empty field.
        Sql("INSERT INTO oc_corpo (rifdoc,cliente,prodotto,descrizione,confezione,quantita,prezzo,SCONTO) VALUES (?,'C001','A001','Pasta','6','2','1.20','10'),(?,'C001','A002','Olio','12','1','7.50','')", R1, R1)
    End Sub

    ''' <summary>Starts Form4 as Sub Main does without a customer.</summary>
    Private Shared Function OpenAll() As Global.SELL.Form4
        ' Setting Label23 to "Tutti:" before showing the form makes the list cover all customers
        ' rather than one.
        Forms.Form4.Label23.Text = "Tutti:"
        Return Show(Forms.Form4)
    End Function

    Private Shared Function Listed(f As Global.SELL.Form4) As String()
        ' Cells 1, 3 and 6 hold rifdoc, customer name and export flag, as the expected strings
        ' show; the grid's new-row placeholder is skipped.
        Return f.DataGridView2.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value & " " & r.Cells(3).Value & " " & r.Cells(6).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Only files are deleted, not subfolders, so a later GetFiles or Single sees just what this
    ''' run writes.
    ''' </summary>
    Private Shared Function Emptied(folder As String) As String
        For Each old In IO.Directory.GetFiles(folder)
            IO.File.Delete(old)
        Next
        Return folder
    End Function

    <Fact>
    Public Sub OpenListsUnsentOrdersWithCustomerNames()
        Orders()
        OnUi(Sub()
                 Dim f = OpenAll()
                 ' CheckBox1 starts checked, so only R1 (still 'NO') is listed; unchecking it adds
                 ' R2 after R1.
                 Assert.Equal({R1 & " Mario Rossi NO"}, Listed(f))
                 f.CheckBox1.Checked = False
                 Assert.Equal({R1 & " Mario Rossi NO", R2 & " Anna Bianchi SI"}, Listed(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickShowsTheOrderLines()
        Orders()
        OnUi(Sub()
                 Dim f = OpenAll()
                 ' Invoking the protected OnCellMouseDoubleClick with column 1, row 0 and a
                 ' two-click left button runs the designer-wired handler as a real double click
                 ' would.
                 Raise(f.DataGridView2, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(1, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
                 Assert.True(f.Panel1.Visible)
                 ' Cells 1, 2, 4, 5 and 6 are product, description, quantity, price and discount;
                 ' cell 3 (the pack size) is not compared.
                 Assert.Equal({"A001 Pasta 2 1.20 10", "A002 Olio 1 7.50 "},
                              f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join(" ", r.Cells(1).Value, r.Cells(2).Value, r.Cells(4).Value, r.Cells(5).Value, r.Cells(6).Value)).ToArray())
                 Click(f.Button6)
                 Assert.False(f.Panel1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub UpAndDownMoveTheSelection()
        Orders()
        OnUi(Sub()
                 Dim f = OpenAll()
                 f.CheckBox1.Checked = False
                 f.DataGridView2.CurrentCell = f.DataGridView2.Rows(0).Cells(0)
                 Click(f.Button5)
                 ' The array mixes Integer and String, so both elements are compared as Object:
                 ' Button5 moves to row 1 and Ts_label1 shows that index as text.
                 Assert.Equal({1, "1"}, {f.DataGridView2.CurrentCell.RowIndex, f.Ts_label1.Text})
                 Click(f.Button22)
                 Assert.Equal(0, f.DataGridView2.CurrentCell.RowIndex)
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheHeaderAfterYes()
        Orders()
        OnUi(Sub()
                 Dim f = OpenAll()
                 f.DataGridView2.CurrentCell = f.DataGridView2.Rows(0).Cells(0)
                 ' The queued Yes answers the delete confirmation; without it AnswerBox replies
                 ' OK, which is not a Yes.
                 Answer(DialogResult.Yes)
                 Click(f.Button3)
                 ' Last() is used because the confirmation box is recorded in Messages before the
                 ' result message.
                 Assert.Equal("Operazione di Cancellazione eseguita correttamente", Messages.Last())
                 Assert.Empty(Listed(f))
             End Sub)
        ' This runs after OnUi has joined the UI thread, so the delete is finished; with one row
        ' left, GROUP_CONCAT yields just R2.
        Assert.Equal(R2, Sql("SELECT GROUP_CONCAT(rifdoc) FROM oc_testata"))
    End Sub

    <Fact>
    Public Sub ChangeStateMarksAnOrderToSendAgain()
        Orders()
        OnUi(Sub()
                 Dim f = OpenAll()
                 ' Unchecking shows the already-sent R2 at row 1, which Button7 then sets back to
                 ' 'NO'.
                 f.CheckBox1.Checked = False
                 f.DataGridView2.CurrentCell = f.DataGridView2.Rows(1).Cells(0)
                 Answer(DialogResult.Yes)
                 Click(f.Button7)
             End Sub)
        Assert.Equal("NO", Sql("SELECT export FROM oc_testata WHERE rifdoc=?", R2))
    End Sub

    <Fact>
    Public Sub SendUploadsOneCsvPerOrderAndMarksItSent()
        Orders()
        Dim export = Emptied(IO.Path.Combine(FtpRoot, "export"))
        OnUi(Sub()
                 Dim f = OpenAll()
                 Answer(DialogResult.Yes)
                 ' Only unsent orders are uploaded, so R1 gives the single CSV and R2 (already
                 ' 'SI') gives none.
                 Click(f.Button12)
                 Assert.Equal("Invio Ordini Effettuato con successo!!!", Messages.Last())
             End Sub)
        Assert.Equal({"C00112_15_2026 10_00_00.csv"}, IO.Directory.GetFiles(export).Select(Function(p) IO.Path.GetFileName(p)).ToArray())
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(export, "C00112_15_2026 10_00_00.csv"))
        ' Replace accepts the accented letter of the note whether it arrives as 'ì' or as '?'.
        ' Fields after the leading 1: rifdoc, customer, date, note, payment, name.
        Assert.Equal("1;" & R1 & ";C001;12/15/2026 10:00:00;lunedì;RB;Mario Rossi;", lines(0).Replace("?", "ì"))
        ' Lines of type 2 carry product, description, quantity, price and discount; StartsWith
        ' leaves any later fields unchecked.
        Assert.StartsWith("2;" & R1 & ";C001;A001;Pasta;2;1.20;10;", lines(1))
        Assert.StartsWith("2;" & R1 & ";C001;A002;Olio;1;7.50;;", lines(2))
        Assert.Equal("SI", Sql("SELECT export FROM oc_testata WHERE rifdoc=?", R1))
    End Sub

    <Fact>
    Public Sub EMailSendsTheExportedOrdersToTheRecipientOfTheAccessFile()
        Orders()
        Dim csv = "1;" & R1 & ";C001;"
        ' The file this writes, ordini.csv, is what Button2 must attach as-is.
        IO.File.WriteAllText(IO.Path.Combine(Run, "C:/telreTo/export/ordini.csv"), csv)
        ' Delivered mail lands as one file per message in the "new" folder, so emptying it lets
        ' Single() find this message.
        Dim inbox = Emptied(IO.Path.Combine(MailRoot, "new"))
        OnUi(Sub()
                 Dim f = OpenAll()
                 Click(f.Button2)
                 ' Exactly one message is expected, so Button2 sends without asking for
                 ' confirmation first.
                 Assert.Equal({"E-mail Inviata Correttamente a :ordini@example.it"}, Messages)
             End Sub)
        Dim mail = IO.File.ReadAllText(IO.Directory.GetFiles(inbox).Single())
        Assert.Contains("To: ordini@example.it", mail)
        Assert.Contains("filename=ordini.csv", mail)
        ' Attachments travel base64-encoded; the CSV is plain ASCII, so encoding its bytes gives
        ' the exact text to look for.
        Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(csv)), mail)
    End Sub

    <Fact>
    Public Sub FtpMag2AppendsTheStore2LinesAndFlagsTheOrderInTheAccessFile()
        Orders()
        ' "ftp mag 2" takes the order from the grid's cell 0, the id of oc_testata.
        Dim id = CStr(Sql("SELECT id FROM oc_testata WHERE rifdoc=?", R1))
        For Each t In {"oc_corpo", "CLIENTI", "oc_testata"}
            Access("DELETE FROM " & t)
        Next
        ' codice_magazzino 'M2-001' is expected as the first field of the line appended to
        ' ord2.csv.
        Access("INSERT INTO CLIENTI (CODICE,RAGSOC,codice_magazzino) VALUES ('C001','Mario Rossi','M2-001')")
        ' The last value is '2' for A001 and '1' for A002, and only A001's line is expected in
        ' ord2.csv.
        Access("INSERT INTO oc_corpo VALUES ('1','1.20',?,'A001','Pasta','2','6','C001','15/12/2026','2'),('2','7.50',?,'A002','Olio','1','12','C001','15/12/2026','1')", id, id)
        Access("INSERT INTO oc_testata VALUES (?,'NO')", id)
        Dim ord2 = IO.Path.Combine(FtpRoot, "ord2.csv")
        ' The existing line must survive, which shows the button appends rather than overwrites.
        IO.File.WriteAllText(ord2, "sent before" & vbCrLf)
        OnUi(Sub()
                 Dim f = OpenAll()
                 Click(f.Button4)
                 Assert.Equal({"FILE magazzino 2 inviato"}, Messages)
             End Sub)
        Dim lines = IO.File.ReadAllLines(ord2)
        Assert.Equal(2, lines.Length)
        Assert.Equal("sent before", lines(0))
        Assert.StartsWith("M2-001;A001;2;C001;", lines(1))
        ' The date keeps the Access row's day-first form.
        Assert.EndsWith(";15/12/2026;;-;;", lines(1))
        Assert.Equal("SI", Access("SELECT export FROM oc_testata WHERE rifdoc=?", id))
    End Sub
End Class
