' Loads the stored records picked out by the public key fields and shows them in one grid per
' record type. On exit, if the user agrees, it sends edited CPF/CNPJ values from the type 50 grid
' back through Arquivos. The caller fills the key fields before the form loads. Load then runs
' MontaECF, which reads the column layout for the Modelo and builds one DataTable per type, with
' columns c1..cN followed by SeqRegistro and NF. It splits each pipe-delimited record into the
' table of its type, binds each table to its grid and removes the tab pages that the Modelo does
' not use. btnSair scans tab50 for rows drawn in red and passes that grid, with the same key
' fields, to Arquivos.AtualizaCPF before closing.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frm06
    ''' <summary>
    ''' In this form this is used only to format SeqRecepcao for the records query in MontaECF.
    ''' </summary>
    Private Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes()
    ''' <summary>
    ''' These key fields are read during Load, so they must be set before the form is shown.
    ''' DataMovimento and DataMovimentoAte must be dates that CDate can convert; otherwise MontaECF
    ''' stops with a message box and the grids stay unbound.
    ''' </summary>
    Public Identificacao As String
    Public Modelo As String
    Public DataMovimento As String
    Public DataMovimentoAte As String
    Public SeqRecepcao As String
    Public NroFabricacao As String

    ''' <summary>
    ''' The handler name does not match this form, but the Handles clause ties it to this form's own
    ''' Load event. The grids are built every time the form loads.
    ''' </summary>
    Private Sub frm02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MontaECF()
    End Sub

    ''' <summary>
    ''' Decides whether to save by looking at row colour, not at the data. A tab50 row counts as
    ''' changed only when its ForeColor is exactly Color.Red.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Dim alterar As Boolean = False
        ' Rows are checked in grid order, and the first Yes answer stops the scan.
        For I As Integer = 0 To Me.tab50.Rows.Count - 1
            If Me.tab50.Rows(I).DefaultCellStyle.ForeColor = Color.Red Then
                ' A No answer does not end the loop. The question is asked again at each later red
                ' row, so with three red rows and three No answers the user is asked three times
                ' and nothing is saved.
                If MsgBox("Salvar os CPFs Alterados?", vbQuestion + vbYesNo, "MENSAGEM") = vbYes Then
                    alterar = True
                    Exit For
                End If
            End If
        Next
        If alterar = True Then
            Dim aviso As String = ""
            ' Arquivos gets the same six key values that MontaECF used to load the records, so the
            ' update targets the same set of records.
            Dim Arquivo As New Arquivos
            Arquivo.Identificacao = Identificacao
            Arquivo.Modelo = Modelo
            Arquivo.NroFabricacao = NroFabricacao
            Arquivo.DataMovimento = DataMovimento
            Arquivo.DataMovimentoAte = DataMovimentoAte
            Arquivo.SeqRecepcao = SeqRecepcao
            ' The whole tab50 grid is passed, not only the red rows. A False result only shows a
            ' message, and the form still closes afterwards.
            If Arquivo.AtualizaCPF(Me.tab50) = False Then
                MsgBox("CPFs/CNPJs Não Foram Atualizados", vbInformation, "MENSAGEM")
            End If
        End If
        ' The form is closed and disposed whether or not the save worked.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds all the grids in three passes. First it reads the layout for the Modelo into parallel
    ''' arrays. Then it creates the table columns and fills the rows from the stored records.
    ''' Finally it binds and styles the grids and removes the tab pages the Modelo does not use.
    ''' Every error ends up in a message box, and the connection is released in Finally.
    ''' </summary>
    Private Sub MontaECF()
        Dim comm As OleDbCommand
        Dim conn As OleDb.OleDbConnection = New OleDbConnection()
        comm = New OleDbCommand()
        conn.ConnectionString = My.Settings.ConnectionStringDB
        comm.Connection = conn

        ' Holds the note number from the most recent type 20 record. It is declared outside the
        ' read loop, so later records of other types keep that value until the next type 20 record
        ' replaces it.
        Dim Nota As String = ""

        ' These arrays run in parallel and start with one unused slot at index 0, so layout row n
        ' is stored at index n in each of them.
        Dim LayOutTipo(0) As String
        Dim LayOutColuna(0) As String
        Dim LayOutDesc(0) As String
        Dim LayOutTam(0) As String
        Dim LayOutInicio(0) As String
        Dim LayOutFim(0) As String
        Dim LayOutFormato(0) As String
        Dim LayOutMascara(0) As String

        Try
            Dim x As Integer

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Dim Tabela20 As DataTable = New DataTable("Tabela20")
            Dim Tabela21 As DataTable = New DataTable("Tabela21")
            Dim Tabela22 As DataTable = New DataTable("Tabela22")
            Dim Tabela30 As DataTable = New DataTable("Tabela30")
            Dim Tabela40 As DataTable = New DataTable("Tabela40")
            Dim Tabela50 As DataTable = New DataTable("Tabela50")
            Dim Tabela60 As DataTable = New DataTable("Tabela60")
            Dim Tabela90 As DataTable = New DataTable("Tabela90")
            Dim reader As OleDbDataReader
            Dim cSelect As String
            ' Ordering by Tipo and then Coluna matters. Both layout passes below walk these arrays
            ' in this order, and the nth layout row of a type becomes column cn of that type's
            ' table.
            cSelect = "select * from RFDLayOut (nolock)"
            cSelect = cSelect & " where modelo = ?"
            cSelect = cSelect + " order by Tipo,Coluna"
            comm.Connection = conn
            comm.CommandText = cSelect
            comm.Parameters.Clear()
            ' OleDb binds ? placeholders by position, not by name, so the parameter name is only a
            ' label.
            comm.Parameters.AddWithValue("@Modelo", Modelo)
            reader = comm.ExecuteReader
            x = 0
            Do While reader.Read = True
                x = x + 1
                ' Each row read grows every array by one slot and keeps the existing values. After
                ' three layout rows, UBound is 3 and the entries sit at indices 1 to 3.
                ReDim Preserve LayOutTipo(x)
                ReDim Preserve LayOutColuna(x)
                ReDim Preserve LayOutDesc(x)
                ReDim Preserve LayOutTam(x)
                ReDim Preserve LayOutInicio(x)
                ReDim Preserve LayOutFim(x)
                ReDim Preserve LayOutFormato(x)
                ReDim Preserve LayOutMascara(x)

                LayOutTipo(x) = reader.Item("Tipo").ToString().Trim()
                LayOutColuna(x) = reader.Item("Coluna").ToString().Trim()
                ' The description is converted to proper case before use as a header, so "VALOR
                ' TOTAL" becomes "Valor Total".
                LayOutDesc(x) = StrConv(reader.Item("Descricao").ToString().Trim(), VbStrConv.ProperCase, 0).Trim
                LayOutTam(x) = reader.Item("Tamanho").ToString().Trim()
                LayOutInicio(x) = reader.Item("Inicio").ToString().Trim()
                LayOutFim(x) = reader.Item("fim").ToString().Trim()
                LayOutFormato(x) = reader.Item("Formato").ToString().Trim()
                LayOutMascara(x) = reader.Item("Mascara").ToString().Trim()
            Loop
            reader.Close()

            Dim Tipo As String
            Dim Desc As String
            Dim Coluna As String
            ' If the Modelo has no layout rows, UBound stays 0 and this loop does not run. Each
            ' table then gets only SeqRegistro and NF.
            For I As Integer = 1 To UBound(LayOutTipo)
                Tipo = LayOutTipo(I)
                Desc = LayOutDesc(I).Trim
                'Registro Tipo 10
                If Tipo = "10" Then
                    'Registro Tipo 20
                ElseIf Tipo = "20" Then
                    ' Trim on the integer turns it into text. For example, with 2 columns already
                    ' present the new column is named "c3". Type 10 rows add no column anywhere.
                    Coluna = "c" + Trim(Tabela20.Columns.Count + 1)
                    Tabela20.Columns.Add(Coluna)
                    'Registro Tipo 21
                ElseIf Tipo = "21" Then
                    Coluna = "c" + Trim(Tabela21.Columns.Count + 1)
                    Tabela21.Columns.Add(Coluna)
                    'Registro Tipo 22
                ElseIf Tipo = "22" Then
                    Coluna = "c" + Trim(Tabela22.Columns.Count + 1)
                    Tabela22.Columns.Add(Coluna)
                    'Registro Tipo 30
                ElseIf Tipo = "30" Then
                    Coluna = "c" + Trim(Tabela30.Columns.Count + 1)
                    Tabela30.Columns.Add(Coluna)
                    'Registro Tipo 40
                ElseIf Tipo = "40" Then
                    Coluna = "c" + Trim(Tabela40.Columns.Count + 1)
                    Tabela40.Columns.Add(Coluna)
                    'Registro Tipo 50
                ElseIf Tipo = "50" Then
                    Coluna = "c" + Trim(Tabela50.Columns.Count + 1)
                    Tabela50.Columns.Add(Coluna)
                    'Registro Tipo 60
                ElseIf Tipo = "60" Then
                    Coluna = "c" + Trim(Tabela60.Columns.Count + 1)
                    Tabela60.Columns.Add(Coluna)
                    'Registro Tipo 90
                ElseIf Tipo = "90" Then
                    Coluna = "c" + Trim(Tabela90.Columns.Count + 1)
                    Tabela90.Columns.Add(Coluna)
                End If
            Next
            ' SeqRegistro and NF are added after all layout columns, so they always sit in the
            ' last two positions. The positional fill of record fields below relies on this order.
            Tabela20.Columns.Add("SeqRegistro")
            Tabela21.Columns.Add("SeqRegistro")
            Tabela22.Columns.Add("SeqRegistro")
            Tabela30.Columns.Add("SeqRegistro")
            Tabela40.Columns.Add("SeqRegistro")
            Tabela50.Columns.Add("SeqRegistro")
            Tabela60.Columns.Add("SeqRegistro")
            Tabela90.Columns.Add("SeqRegistro")

            Tabela20.Columns.Add("NF")
            Tabela21.Columns.Add("NF")
            Tabela22.Columns.Add("NF")
            Tabela30.Columns.Add("NF")
            Tabela40.Columns.Add("NF")
            Tabela50.Columns.Add("NF")
            Tabela60.Columns.Add("NF")
            Tabela90.Columns.Add("NF")

            'LOOP REGISTROS DOS CONTRIBUINTES
            Dim Row As DataRow = Tabela20.NewRow()
            ' Returns every stored line for the six key values, in SeqRegistro order. That order
            ' keeps each type 20 record ahead of the records that inherit its note number.
            cSelect = "select * from RFDRegistros (nolock)"
            cSelect = cSelect & " where identificacao = ?"
            cSelect = cSelect & " and   Modelo = ?"
            cSelect = cSelect & " and   NroFabricacao = ?"
            cSelect = cSelect & " and   DataMovimento = ?"
            cSelect = cSelect & " and   DataMovimentoAte = ?"
            ' SeqRecepcao goes into the SQL text after formatting by SQLDecimal. The other five
            ' values go through the ? placeholders. They must be added in the same order as the
            ' placeholders appear in the WHERE clause.
            cSelect = cSelect & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            cSelect = cSelect & " order by SeqRegistro"
            comm.Connection = conn
            comm.CommandText = cSelect
            comm.Parameters.Clear()
            comm.Parameters.AddWithValue("@Identificacao", Identificacao)
            comm.Parameters.AddWithValue("@Modelo", Modelo)
            comm.Parameters.AddWithValue("@NroFabricacao", NroFabricacao)
            ' Each date is converted with CDate and sent as text in yyyy/MM/dd form, so 5 March
            ' 2020 becomes "2020/03/05".
            comm.Parameters.AddWithValue("@DataMovimento", Format(CDate(DataMovimento), "yyyy/MM/dd"))
            comm.Parameters.AddWithValue("@DataMovimentoAte", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            reader = comm.ExecuteReader
            Do While reader.Read = True

                Dim vString As String = reader("Registro").ToString()
                ' The line is split on every pipe. For example, "20|A|B" gives the three fields
                ' "20", "A" and "B".
                Dim aString() As String = vString.Split("|"c)

                ' The first field holds the record type, and it decides which table receives the
                ' row.
                Tipo = aString(0)
                'Registro Tipo 10
                If Tipo = "10" Then
                Else
                    'Registro Tipo 20
                    If Tipo = "20" Then
                        Row = Tabela20.NewRow()
                        ' The note number is taken from field 5 for NF1 and from field 3 for NFVC.
                        ' For any other Modelo, Nota keeps its previous value.
                        If Modelo.Trim = "NF1" Then
                            Nota = aString(5).Trim
                        ElseIf Modelo.Trim = "NFVC" Then
                            Nota = aString(3).Trim
                        End If

                        'Registro Tipo 21
                    ElseIf Tipo = "21" Then
                        Row = Tabela21.NewRow()
                        'Registro Tipo 22
                    ElseIf Tipo = "22" Then
                        Row = Tabela22.NewRow()
                        'Registro Tipo 30
                    ElseIf Tipo = "30" Then
                        Row = Tabela30.NewRow()
                        'Registro Tipo 40
                    ElseIf Tipo = "40" Then
                        Row = Tabela40.NewRow()
                        'Registro Tipo 50
                    ElseIf Tipo = "50" Then
                        Row = Tabela50.NewRow()
                        'Registro Tipo 60
                    ElseIf Tipo = "60" Then
                        Row = Tabela60.NewRow()
                        'Registro Tipo 90
                    ElseIf Tipo = "90" Then
                        Row = Tabela90.NewRow()
                    End If

                    ' X and x are the same variable, since VB ignores case. Field i goes into
                    ' column position i, so the type field lands in c1. A record with more fields
                    ' than its type has layout columns spills into SeqRegistro and NF, which are
                    ' overwritten on the next two lines. Going further past the table's columns
                    ' throws, and the Catch ends the load.
                    For X = 0 To aString.Length - 1
                        Row.Item(x) = aString(x)
                    Next
                    ' SeqRegistro comes from the database column, not from the split fields.
                    Row.Item("SeqRegistro") = reader("SeqRegistro")
                    Row.Item("NF") = Nota
                End If
                'Registro Tipo 20
                If Tipo = "20" Then
                    ' A row is added only after it is fully filled. Type 10 lines never reach any
                    ' table.
                    Tabela20.Rows.Add(Row)
                    'Registro Tipo 21
                ElseIf Tipo = "21" Then
                    Tabela21.Rows.Add(Row)
                    'Registro Tipo 22
                ElseIf Tipo = "22" Then
                    Tabela22.Rows.Add(Row)
                    'Registro Tipo 30
                ElseIf Tipo = "30" Then
                    Tabela30.Rows.Add(Row)
                    'Registro Tipo 40
                ElseIf Tipo = "40" Then
                    Tabela40.Rows.Add(Row)
                    'Registro Tipo 50
                ElseIf Tipo = "50" Then
                    Tabela50.Rows.Add(Row)
                    'Registro Tipo 60
                ElseIf Tipo = "60" Then
                    Tabela60.Rows.Add(Row)
                    'Registro Tipo 90
                ElseIf Tipo = "90" Then
                    Tabela90.Rows.Add(Row)
                End If
            Loop
            reader.Close()

            'Grid dados Tipo 20
            Dim ds20 As DataSet = New DataSet()
            ' Each table gets its own DataSet, and DataMember selects that table by name. The
            ' grids create their columns from the table columns, so they use the names c1..cN,
            ' SeqRegistro and NF.
            ds20.Tables.Add(Tabela20)
            tab20.DataSource = ds20
            tab20.DataMember = "Tabela20"
            'Grid dados Tipo 21
            Dim ds21 As DataSet = New DataSet()
            ds21.Tables.Add(Tabela21)
            tab21.DataSource = ds21
            tab21.DataMember = "Tabela21"
            'Grid dados Tipo 22
            Dim ds22 As DataSet = New DataSet()
            ds22.Tables.Add(Tabela22)
            tab22.DataSource = ds22
            tab22.DataMember = "Tabela22"
            'Grid dados Tipo 30
            Dim ds30 As DataSet = New DataSet()
            ds30.Tables.Add(Tabela30)
            tab30.DataSource = ds30
            tab30.DataMember = "Tabela30"
            'Grid dados Tipo 40
            Dim ds40 As DataSet = New DataSet()
            ds40.Tables.Add(Tabela40)
            tab40.DataSource = ds40
            tab40.DataMember = "Tabela40"
            'Grid dados Tipo 50
            Dim ds50 As DataSet = New DataSet()
            ds50.Tables.Add(Tabela50)
            tab50.DataSource = ds50
            tab50.DataMember = "Tabela50"
            'Grid dados Tipo 60
            Dim ds60 As DataSet = New DataSet()
            ds60.Tables.Add(Tabela60)
            tab60.DataSource = ds60
            tab60.DataMember = "Tabela60"
            'Grid dados Tipo 90
            Dim ds90 As DataSet = New DataSet()
            ds90.Tables.Add(Tabela90)
            tab90.DataSource = ds90
            tab90.DataMember = "Tabela90"

            ' These counters repeat the c1..cN numbering from the first layout pass, so header n
            ' of a type goes on column cn of that type's grid. Type 90 has no counter, so tab90 is
            ' bound but gets none of the styling below.
            Dim c20 As Integer = 0
            Dim c21 As Integer = 0
            Dim c22 As Integer = 0
            Dim c30 As Integer = 0
            Dim c40 As Integer = 0
            Dim c50 As Integer = 0
            Dim c60 As Integer = 0

            ' These two columns are added only to tab20. They are not bound to the table and come
            ' after the bound columns, so ValorCampo becomes the last column of tab20.
            tab20.Columns.Add("NomeCampo", "Campo")
            tab20.Columns("NomeCampo").Width = 150
            tab20.Columns.Add("ValorCampo", "Valor")
            tab20.Columns("ValorCampo").Width = 350
            For I As Integer = 1 To UBound(LayOutTipo)
                Tipo = LayOutTipo(I)

                Desc = LayOutDesc(I)

                If Tipo = "20" Then
                    c20 = c20 + 1
                    Coluna = "c" + Trim(c20)
                    tab20.Columns(Coluna).HeaderText = Desc
                    tab20.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab20.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ' Every layout column is read-only. Only SeqRegistro and the columns added
                    ' after it are left for the lines below to decide.
                    tab20.Columns(Coluna).ReadOnly = True
                    'Registro Tipo 21
                ElseIf Tipo = "21" Then
                    c21 = c21 + 1
                    Coluna = "c" + Trim(c21)
                    tab21.Columns(Coluna).HeaderText = Desc
                    tab21.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab21.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab21.Columns(Coluna).ReadOnly = True
                    'Registro Tipo 22
                ElseIf Tipo = "22" Then
                    c22 = c22 + 1
                    Coluna = "c" + Trim(c22)
                    tab22.Columns(Coluna).HeaderText = Desc
                    tab22.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab22.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab22.Columns(Coluna).ReadOnly = True
                    'Registro Tipo 30
                ElseIf Tipo = "30" Then
                    c30 = c30 + 1
                    Coluna = "c" + Trim(c30)
                    tab30.Columns(Coluna).HeaderText = Desc
                    tab30.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab30.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab30.Columns(Coluna).ReadOnly = True
                    'Registro Tipo 40
                ElseIf Tipo = "40" Then
                    c40 = c40 + 1
                    Coluna = "c" + Trim(c40)
                    tab40.Columns(Coluna).HeaderText = Desc
                    tab40.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab40.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab40.Columns(Coluna).ReadOnly = True
                    'Registro Tipo 50
                ElseIf Tipo = "50" Then
                    c50 = c50 + 1
                    Coluna = "c" + Trim(c50)
                    tab50.Columns(Coluna).HeaderText = Desc
                    tab50.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab50.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab50.Columns(Coluna).ReadOnly = True
                    'Registro Tipo 60
                ElseIf Tipo = "60" Then
                    c60 = c60 + 1
                    Coluna = "c" + Trim(c60)
                    tab60.Columns(Coluna).HeaderText = Desc
                    tab60.Columns(Coluna).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    tab60.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    tab60.Columns(Coluna).ReadOnly = True
                End If
            Next
            ' The last grid column is made read-only. For tab20 that is ValorCampo, and for the
            ' other grids it is NF.
            tab20.Columns(tab20.Columns.Count - 1).ReadOnly = True
            tab21.Columns(tab21.Columns.Count - 1).ReadOnly = True
            tab22.Columns(tab22.Columns.Count - 1).ReadOnly = True
            tab30.Columns(tab30.Columns.Count - 1).ReadOnly = True
            tab40.Columns(tab40.Columns.Count - 1).ReadOnly = True
            tab50.Columns(tab50.Columns.Count - 1).ReadOnly = True
            tab60.Columns(tab60.Columns.Count - 1).ReadOnly = True

            tab20.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            tab21.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            tab22.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            tab30.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            tab40.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' tab50 is the only grid that does not wrap text in its cells.
            tab50.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            tab60.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            tab20.AllowUserToAddRows = False
            tab21.AllowUserToAddRows = False
            tab22.AllowUserToAddRows = False
            tab30.AllowUserToAddRows = False
            tab40.AllowUserToAddRows = False
            tab50.AllowUserToAddRows = False
            tab60.AllowUserToAddRows = False

            tab20.AllowUserToDeleteRows = False
            tab21.AllowUserToDeleteRows = False
            tab22.AllowUserToDeleteRows = False
            tab30.AllowUserToDeleteRows = False
            tab40.AllowUserToDeleteRows = False
            tab50.AllowUserToDeleteRows = False
            tab60.AllowUserToDeleteRows = False

            tab20.AllowUserToResizeColumns = True
            tab21.AllowUserToResizeColumns = True
            tab22.AllowUserToResizeColumns = True
            tab30.AllowUserToResizeColumns = True
            tab40.AllowUserToResizeColumns = True
            tab50.AllowUserToResizeColumns = True
            tab60.AllowUserToResizeColumns = True

            tab20.AllowUserToResizeRows = False
            tab21.AllowUserToResizeRows = False
            tab22.AllowUserToResizeRows = False
            tab30.AllowUserToResizeRows = False
            tab40.AllowUserToResizeRows = False
            tab50.AllowUserToResizeRows = False
            tab60.AllowUserToResizeRows = False

            Dim cellStyleAlternate As DataGridViewCellStyle = New DataGridViewCellStyle()
            ' One style object, a light blue background, is shared by the alternating rows of all
            ' seven grids.
            cellStyleAlternate.BackColor = Color.FromArgb(216, 228, 248)
            tab20.AlternatingRowsDefaultCellStyle = cellStyleAlternate
            tab21.AlternatingRowsDefaultCellStyle = cellStyleAlternate
            tab22.AlternatingRowsDefaultCellStyle = cellStyleAlternate
            tab30.AlternatingRowsDefaultCellStyle = cellStyleAlternate
            tab40.AlternatingRowsDefaultCellStyle = cellStyleAlternate
            tab50.AlternatingRowsDefaultCellStyle = cellStyleAlternate
            tab60.AlternatingRowsDefaultCellStyle = cellStyleAlternate

            tab20.MultiSelect = False
            tab21.MultiSelect = False
            tab22.MultiSelect = False
            tab30.MultiSelect = False
            tab40.MultiSelect = False
            tab50.MultiSelect = False
            tab60.MultiSelect = False

            tab20.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tab21.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tab22.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tab30.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tab40.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tab50.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tab60.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            tab20.RowHeadersVisible = False
            tab21.RowHeadersVisible = False
            tab22.RowHeadersVisible = False
            tab30.RowHeadersVisible = False
            tab40.RowHeadersVisible = False
            tab50.RowHeadersVisible = False
            tab60.RowHeadersVisible = False

notab:

            ' Hides the record types that the current Modelo does not use. NF1 loses Tipo21 and
            ' Tipo22, NFVC loses Tipo30 to Tipo60, and any other Modelo keeps every page.
            For i As Integer = 0 To tab.TabPages.Count - 1
                Dim apaga As Boolean = False
                If Modelo.Trim = "NF1" Then
                    If tab.TabPages(i).Name = "Tipo21" Then
                        apaga = True
                    ElseIf tab.TabPages(i).Name = "Tipo22" Then
                        apaga = True
                    End If
                ElseIf Modelo.Trim = "NFVC" Then
                    If tab.TabPages(i).Name = "Tipo30" Then
                        apaga = True
                    ElseIf tab.TabPages(i).Name = "Tipo40" Then
                        apaga = True
                    ElseIf tab.TabPages(i).Name = "Tipo50" Then
                        apaga = True
                    ElseIf tab.TabPages(i).Name = "Tipo60" Then
                        apaga = True
                    End If
                End If

                If apaga Then
                    ' Removing a page shifts the later pages down and lowers the count. The GoTo
                    ' therefore restarts the scan from index 0, and the loop ends only after a
                    ' full pass in which nothing was removed.
                    tab.TabPages.RemoveAt(i)
                    GoTo notab
                End If
            Next

            ' Selects the first page that is left after the removals.
            tab.SelectTab(0)
        Catch ex As OleDb.OleDbException
            ' Database errors are shown with a prefix. Every other error shows only its message,
            ' and in both cases the grids built so far stay as they are.
            MsgBox("Aviso do Banco de Dados: " + ex.Message, vbCritical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        Finally
            ' The command and the connection are released on every exit path, whether or not the
            ' load worked.
            comm.Dispose()
            conn.Close()
            conn.Dispose()
        End Try
    End Sub

End Class
