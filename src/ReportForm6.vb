' Fills a grid from the "cwt" query, then lets the user edit data rows and print or get help. Rows
' are grouped by their "Tipo" value, and each group gets highlighted heading rows the first time
' it appears. The form's Load event sets the header row height and then calls LoadReport.
' StartEdit limits editing to column 1 of rows that have something in column 2, so AfterEdit only
' sees those cells. AfterEdit passes the edited value and part of column 2 to RunNonQuery, and may
' reload ReportForm4's grid. DataAccess.Connection is used by both the load and the edit, and
' LoadReport closes it in its Finally block.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Drawing.Printing

Public NotInheritable Class ReportForm6

    Public Sub New()

        MyBase.New()

        'Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        'Insira qualquer inicialização após a chamada InitComponent().

    End Sub

    ''' <summary>
    ''' Adds rows to whatever the grid already holds. Each recognised Tipo produces one data row,
    ''' and a "Tipo" value matching none of the six cases is skipped without output.
    ''' </summary>
    Public Sub LoadReport()
        Dim drConta As Data.OleDb.OleDbDataReader = Nothing

        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid
        Dim estilo As C1.Win.C1FlexGrid.CellStyle

        Dim operacao As String

        ' determina apenas um grupo
        Dim g_marcou As Boolean = False
        Dim g_subst As Boolean = False
        Dim g_deposi As Boolean = False
        ' operacoes 
        Dim o_adic As Boolean = False
        Dim o_multi As Boolean = False
        Dim o_sub As Boolean = False

        Try
            ' obtem todas as ops ímpares
            drConta = DataAccess.Connection.QueryReader("cwt")

            If drConta.HasRows = True Then
                ' pronto
                grid = Me.Grid
                ' The style's name, "estilo2", is how the grid keeps it in its Styles collection.
                estilo = grid.Styles.Add("estilo2")
                With estilo
                    .Font = New Font("Verdana", 10, FontStyle.Bold)
                    .BackColor = System.Drawing.Color.GreenYellow
                End With
                While drConta.Read()
                    ' A DBNull "Tipo" makes this cast throw. The catch then shows the message, and
                    ' rows added before that point stay in the grid.
                    operacao = CType(drConta("Tipo"), String)

                    Select Case operacao
                            Case "Marcou"
                                If g_marcou = False Then
                                    grid.AddItem(" ")

                                    ' Rows.Count - 1 is the row just added. Only that blank
                                    ' heading row gets the bold green-yellow style.
                                    grid.SetCellStyle(grid.Rows.Count - 1, 0, estilo)

                                    g_marcou = True

                                    ' The tab characters spread Valor, Descricao and MesRef over
                                    ' columns 0, 1 and 2. StartEdit and AfterEdit later read
                                    ' columns 1 and 2 of these rows.
                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                Else

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                End If

                            Case "Subst"
                                If g_subst = False Then
                                    grid.AddItem("Grupo")
                                    grid.AddItem("Subst....")

                                    ' The style lands on the label row ("Subst...."), not on the
                                    ' "Grupo" row added before it. The same holds for the other
                                    ' groups below.
                                    grid.SetCellStyle(grid.Rows.Count - 1, 0, estilo)

                                    g_subst = True

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                Else

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                End If

                            Case "Deposi"
                                If g_deposi = False Then
                                    grid.AddItem("Grupo")
                                    grid.AddItem("Deposi.")

                                    grid.SetCellStyle(grid.Rows.Count - 1, 0, estilo)

                                    g_deposi = True

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                Else

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                End If

                            Case "Adic."
                                If o_adic = False Then
                                    grid.AddItem("Grupo")
                                    grid.AddItem("Adic....")

                                    grid.SetCellStyle(grid.Rows.Count - 1, 0, estilo)

                                    o_adic = True

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                Else

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                End If

                            Case "Multi."
                                If o_multi = False Then
                                    grid.AddItem("Grupo")
                                    grid.AddItem("Multi....")

                                    grid.SetCellStyle(grid.Rows.Count - 1, 0, estilo)

                                    o_multi = True

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                Else

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                End If

                            Case "Sub."
                                If o_sub = False Then
                                    grid.AddItem("Grupo")
                                    grid.AddItem("Sub....")

                                    grid.SetCellStyle(grid.Rows.Count - 1, 0, estilo)

                                    o_sub = True

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                Else

                                    grid.AddItem(CType(drConta("Valor"), String) & vbTab & CType(drConta("Descricao"), String) & vbTab & CType(drConta("MesRef"), String))

                                End If

                        End Select

                End While

                grid = Nothing

            End If

        Catch erro_system As Exception
            ' Any failure while reading or adding rows ends the loop at that point. The grid keeps
            ' whatever rows were already added.
            MessageBox.Show(erro_system.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            ' Runs on error too, after the catch shows the message.
            If drConta IsNot Nothing Then
                drConta.Close()
            End If
            ' The connection is closed whether or not the query returned rows, so a later
            ' AfterEdit call depends on RunNonQuery managing the connection itself.
            DataAccess.Connection.CloseConnection()

        End Try
    End Sub

    Private Sub ReportForm6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grid_SizeChanged sets this same row to 25. The height that shows is whichever of the two
        ' ran last.
        Grid.Rows(0).Height = 27

        LoadReport()

    End Sub

    Private Sub Grid_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles Grid.AfterEdit
        Try
            ' Builds a string such as "Agora=True,mesref=123456". CBool turns column 1 into "True"
            ' or "False". The six characters of column 2 starting at index 6 must parse as a Long.
            ' For example, "ABCDEF123456" gives 123456. A shorter or non-numeric column 2 throws,
            ' and the catch reports it.
            DataAccess.Connection.RunNonQuery("Agora=" & CBool(Grid(e.Row, 1)) & ",mesref=" & CLng(CType(Grid(e.Row, 2), String).Substring(6, 6)) & String.Empty, String.Empty)

            ' ReportForm4 is reloaded only while ReportDataBridge says its grid is visible, so a
            ' hidden form is not refreshed.
            If ReportDataBridge.IsGridVisible = True Then
                My.Forms.ReportForm4.LoadGrid()

            End If

        Catch erro_system As Exception
            MessageBox.Show(erro_system.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub Grid_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SizeChanged
        With Me.Grid
            .Rows(0).Height = 25

            ' Column 1 gets a quarter of the grid width, and column 0 gets what is left after the
            ' vertical scroll bar and 2 pixels. With a width of 800 and a 17-pixel scroll bar,
            ' that gives 200 and 581. Dividing 801 by 4 gives 200.25, which rounds to 200.
            .Cols(1).Width = CType(.Width / 4, Integer)
            .Cols(0).Width = .Width - .Cols(1).Width - SystemInformation.VerticalScrollBarWidth - 2

        End With
    End Sub

    Private Sub Grid_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles Grid.StartEdit
        ' Only column 1 may be edited.
        If e.Col <> 1 Then
            e.Cancel = True

        End If

        ' Heading rows have nothing in column 2. Reading that cell as a string gives Nothing, and
        ' VB compares Nothing as equal to String.Empty, so the edit is cancelled for those rows.
        If CType(Me.Grid(e.Row, 2), String) = String.Empty Then
            e.Cancel = True

        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' e fecha
        Close()

    End Sub


    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Try
            Dim print_image As PrintDocument = Nothing

            ' Dims the printdocument obtained from the C1FlexGrid.
            print_image = Me.Grid.PrintParameters.PrintDocument

            ' Sets the orientation for the PrintDocument.
            With print_image.DefaultPageSettings
                ' These settings are made on the grid's own PrintDocument, so they last for later
                ' prints from this form.
                .Landscape = False
                .Margins.Left = 90

                ' Reset clears any options left from an earlier print before the document is
                ' attached.
                PrinterDialog.Reset()
                PrinterDialog.Document = print_image

                ' This is to allow page selection
                PrinterDialog.AllowSomePages = True

                ' OK to print.
                If PrinterDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Print the grid's document via PrintGrid method.
                    Me.Cursor = Cursors.WaitCursor

                    ' Copies the printer and page range chosen in the dialog onto the document.
                    ' Without this, the dialog's choices would not reach PrintGrid.
                    .PrinterSettings = PrinterDialog.PrinterSettings

                    Me.Grid.PrintParameters.HeaderFont = New Font("Verdana", 12, FontStyle.Regular)
                    Me.Grid.PrintParameters.FooterFont = New Font("Verdana", 8, FontStyle.Italic)
                    ' The third argument puts today's date, in day/month/year form, into the
                    ' printed heading. Header and footer fonts are set just above so they apply to
                    ' this print.
                    Me.Grid.PrintGrid(" ", CType(17, C1.Win.C1FlexGrid.PrintGridFlags), _
                            "Lista Emitida em " & Format(Date.Now, "dd/MM/yyyy"), "Conta Varejo")

                End If

            End With

        Catch erro_system As Exception
            MessageBox.Show(erro_system.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            ' Puts the cursor back whether printing finished, failed or the dialog was cancelled.
            Me.Cursor = Cursors.Default

        End Try
    End Sub


    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

    End Sub

    ''' <summary>
    ''' Opens help through a file name read from the string resources, and jumps to the topic given
    ''' by the last argument.
    ''' </summary>
    Private Sub HelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' ajuda para o usuário se estiver habilitada
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, "ir_af1.htm")

    End Sub

End Class
