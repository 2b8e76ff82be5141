Imports System.Data.Odbc
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test as the program runs: the default forms of a UI thread of its own, started from the
''' working folder run/ that stubs/setup.sh prepares, on the database and FTP host it starts.
''' </summary>
Public Module Prog
    Public ReadOnly Run As String = Environment.GetEnvironmentVariable("SELL_RUN")
    Public ReadOnly FtpRoot As String = Environment.GetEnvironmentVariable("SELL_FTP")
    Public ReadOnly MailRoot As String = Environment.GetEnvironmentVariable("SELL_MAIL")
    ''' <summary>The text of every message box shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)

    Friend ReadOnly Property Forms As Global.SELL.My.MyProject.MyForms
        Get
            Return Global.SELL.My.MyProject.Forms
        End Get
    End Property

    Public Sub OnUi(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(
            Sub()
                Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                Try
                    Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
                    Environment.CurrentDirectory = Run
                    Messages.Clear()
                    answers.Clear()
                    AddHandler timer.Tick, AddressOf AnswerBox
                    timer.Start()
                    body()
                Catch ex As Exception
                    failure = ex
                Finally
                    timer.Dispose()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Assert.True(t.Join(TimeSpan.FromMinutes(2)), "the screen did not end")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The answers to give the next message boxes, in order; then OK (not Yes).</summary>
    Public Sub Answer(ParamArray results() As DialogResult)
        For Each r In results
            answers.Enqueue(r)
        Next
    End Sub

    Private Sub AnswerBox(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>Raises an event of a control as the user does, through the handlers the designer wires.</summary>
    Public Sub Raise(c As Object, method As String, Optional args As EventArgs = Nothing)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(c, {If(args, EventArgs.Empty)})
        Application.DoEvents()
    End Sub

    Public Sub Click(c As Control)
        Raise(c, "OnClick")
    End Sub

    Public Sub Key(c As Control, k As Keys)
        Raise(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Public Function Show(Of T As Form)(f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Runs SQL on the test database; gives the first value of the first row, if any.</summary>
    Public Function Sql(query As String, ParamArray values() As Object) As Object
        Return Scalar("Driver={MySQL ODBC 3.51 Driver};Server=localhost;Database=IMP_RP;User=root;Password=root;Option=3;", query, values)
    End Function

    ''' <summary>Runs SQL on the Access file's stand-in under run/; gives the first value of the first row, if any.</summary>
    Public Function Access(query As String, ParamArray values() As Object) As Object
        Return Scalar("Driver=SQLite3;Database=" & IO.Path.Combine(Run, "C:/telreTo/db.mdb"), query, values)
    End Function

    Private Function Scalar(connection As String, query As String, values() As Object) As Object
        Using conn As New OdbcConnection(connection)
            conn.Open()
            Using cmd As New OdbcCommand(query, conn)
                For Each v In values
                    cmd.Parameters.AddWithValue("?", v)
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Empties the tables the screens use and puts in a small catalogue of this year (setting 1 is
    ''' 2025): A001 pasta (group 0101, VAT 4, in stock), A002 oil (group 0102, VAT 22, no stock),
    ''' A003 of another year, A004 salt with no year (price 100).
    ''' </summary>
    Public Sub Catalogue()
        For Each t In {"prodotti", "carrello", "oc_testata", "oc_corpo", "clienti", "IMP_anamer", "IMP_tpagam_anapag",
                       "IMP_artp_qta", "IMP_artp_ordi", "IMP_artm_vid", "IMP_vidad"}
            Sql("DELETE FROM " & t)
        Next
        Dim anno = Date.Now.Year - 2025 + 1
        Sql("INSERT INTO prodotti (CKY_ART,CDS_ART,CDS_AGGIUN_ART,CSG_ART_ALT,CSG_UNIMIS,NMP_CONF,CKY_MERC,NMP_MULTIPLO,CDS_MERC,NPC_IVA,NGB_ANNO,NMP_PREZZO,NMP_COSTO_ULT,NMP_COSTO_STD,NMP_INV,NMP_CAR,NMP_SCAR) VALUES " &
            "('A001','Pasta',' di semola','8001','PZ','6','0101','1','Pasta','4',?,'1.20','0.80','0.85',100,10,5)," &
            "('A002','Olio',' extra','8002','LT','12','0102','1','Condimenti','22',?,'7.50','5.00','5.10',50,0,50)," &
            "('A003','Vecchio','','8003','PZ','1','0101','1','Pasta','4',?,'9.00','1','1',10,0,0)," &
            "('A004','Sale','','8004','KG','1','0201','1','Spezie','22',NULL,'100','60','61',5,0,0)", anno, anno, anno - 1)
        Sql("INSERT INTO IMP_anamer VALUES ('1','01','','Alimentari'),('1','0101','01','Pasta'),('1','0102','01','Condimenti'),('1','02','','Varie')")
        Sql("INSERT INTO IMP_tpagam_anapag (CKY_AZI,NGB_RIGA,CKY_PAG,CDS_PAG,NPC_SCONTO) VALUES ('1','1','RB','30gg','3')")
    End Sub

    ''' <summary>Stores a cart line of customer C001 as Button27 saves it.</summary>
    Public Sub CartLine(prodotto As String, descrizione As String, quantita As String, prezzo As String, sconto As String, iva As String)
        Sql("INSERT INTO carrello (cliente,prodotto,descrizione,confezione,quantita,prezzo,sconto,iva) VALUES ('C001',?,?,'1',?,?,?,?)",
            prodotto, descrizione, quantita, prezzo, sconto, iva)
    End Sub

    ''' <summary>Starts Form1 as Sub Main does, for customer C001.</summary>
    Friend Function OpenForm1() As Global.SELL.Form1
        Forms.Form1.Label34.Text = "C001"
        Return Show(Forms.Form1)
    End Function
End Module
