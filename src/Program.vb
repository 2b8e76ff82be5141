''' <summary>
''' Start: SELL.exe [screen] [customer]. The screen is Form1 (default), Form4, sync or
''' Configurazione; the customer code goes where the screens read it.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim screen As String = If(args.Length > 0, args(0), "Form1")
        Dim cliente As String = If(args.Length > 1, args(1), "")
        Select Case screen
            Case "Form4"
                If cliente = "" Then
                    Form4.Label23.Text = "Tutti:"
                Else
                    Form4.Label24.Text = cliente
                End If
                Application.Run(Form4)
            Case "sync"
                Application.Run(sync)
            Case "Configurazione"
                Configurazione.ShowDialog()
            Case Else
                Form1.Label34.Text = cliente
                Application.Run(Form1)
        End Select
    End Sub
End Module
