Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class relatorioDataTable
        Inherits Global.System.Data.TypedTableBase(Of relatorioRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComGrandTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComGrandTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CRZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalizadorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalizador
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As relatorioRow
            Get
                Return CType(Me.Rows(index),relatorioRow)
            End Get
        End Property
        
        Public Event relatorioRowChanging As relatorioRowChangeEventHandler
        
        Public Event relatorioRowChanged As relatorioRowChangeEventHandler
        
        Public Event relatorioRowDeleting As relatorioRowChangeEventHandler
        
        Public Event relatorioRowDeleted As relatorioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrelatorioRow(ByVal row As relatorioRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrelatorioRow( _
                    ByVal estacao As String,  _
                    ByVal Identificacao As String,  _
                    ByVal Nome As String,  _
                    ByVal d1 As String,  _
                    ByVal d2 As String,  _
                    ByVal d3 As String,  _
                    ByVal d4 As String,  _
                    ByVal d5 As String,  _
                    ByVal d6 As String,  _
                    ByVal d7 As String,  _
                    ByVal d8 As String,  _
                    ByVal d9 As String,  _
                    ByVal d10 As String,  _
                    ByVal d11 As String,  _
                    ByVal d12 As String,  _
                    ByVal d13 As String,  _
                    ByVal d14 As String,  _
                    ByVal d15 As String,  _
                    ByVal d16 As String,  _
                    ByVal d17 As String,  _
                    ByVal d18 As String,  _
                    ByVal d19 As String,  _
                    ByVal d20 As String,  _
                    ByVal d21 As String,  _
                    ByVal d22 As String,  _
                    ByVal d23 As String,  _
                    ByVal d24 As String,  _
                    ByVal d25 As String,  _
                    ByVal d26 As String,  _
                    ByVal d27 As String,  _
                    ByVal d28 As String,  _
                    ByVal d29 As String,  _
                    ByVal d30 As String,  _
                    ByVal d31 As String,  _
                    ByVal data As Date,  _
                    ByVal NroFabricacao As String,  _
                    ByVal obs As String,  _
                    ByVal codigoacesso As String,  _
                    ByVal email As String,  _
                    ByVal fone As String,  _
                    ByVal contato As String,  _
                    ByVal ECF As String,  _
                    ByVal NFVC As String,  _
                    ByVal ContaDebito As String,  _
                    ByVal ContaCredito As String,  _
                    ByVal PastaRFDCli As String,  _
                    ByVal Notificacao As String,  _
                    ByVal Status As String,  _
                    ByVal modelo As String,  _
                    ByVal DataMovimento As Date,  _
                    ByVal DataMovimentoAte As Date,  _
                    ByVal SeqRecepcao As Byte,  _
                    ByVal DataHoraRecepcao As Date,  _
                    ByVal Microcomputador As String,  _
                    ByVal NomeArquivo As String,  _
                    ByVal QtdeRegistros As Short,  _
                    ByVal DataHoraGeracao As Date,  _
                    ByVal CaminhoGeracao As String,  _
                    ByVal UsuarioGeração As String,  _
                    ByVal obs1 As String,  _
                    ByVal obs2 As String,  _
                    ByVal valor As Decimal,  _
                    ByVal valor2 As Decimal,  _
                    ByVal valor3 As Decimal,  _
                    ByVal valor4 As Decimal,  _
                    ByVal valuni As Decimal,  _
                    ByVal qtde As Decimal,  _
                    ByVal qtde2 As Decimal,  _
                    ByVal GTInicial As String,  _
                    ByVal GTFinal As Decimal,  _
                    ByVal Inicial As String,  _
                    ByVal Final As String,  _
                    ByVal valor5 As Decimal,  _
                    ByVal valor6 As Decimal,  _
                    ByVal valor7 As Decimal,  _
                    ByVal valor8 As Decimal,  _
                    ByVal valor9 As Decimal,  _
                    ByVal valor10 As Decimal,  _
                    ByVal valor11 As Decimal,  _
                    ByVal ComGrandTotal As Decimal,  _
                    ByVal CRZ As String,  _
                    ByVal valor12 As Decimal,  _
                    ByVal Totalizador As String) As relatorioRow
            Dim rowrelatorioRow As relatorioRow = CType(Me.NewRow,relatorioRow)
            Dim columnValuesArray() As Object = New Object() {estacao, Identificacao, Nome, d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, d13, d14, d15, d16, d17, d18, d19, d20, d21, d22, d23, d24, d25, d26, d27, d28, d29, d30, d31, data, NroFabricacao, obs, codigoacesso, email, fone, contato, ECF, NFVC, ContaDebito, ContaCredito, PastaRFDCli, Notificacao, Status, modelo, DataMovimento, DataMovimentoAte, SeqRecepcao, DataHoraRecepcao, Microcomputador, NomeArquivo, QtdeRegistros, DataHoraGeracao, CaminhoGeracao, UsuarioGeração, obs1, obs2, valor, valor2, valor3, valor4, valuni, qtde, qtde2, GTInicial, GTFinal, Inicial, Final, valor5, valor6, valor7, valor8, valor9, valor10, valor11, ComGrandTotal, CRZ, valor12, Totalizador}
            rowrelatorioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrelatorioRow)
            Return rowrelatorioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As relatorioDataTable = CType(MyBase.Clone,relatorioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New relatorioDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnestacao = MyBase.Columns("estacao")
            Me.columnIdentificacao = MyBase.Columns("Identificacao")
            Me.columnNome = MyBase.Columns("Nome")
            Me.columnd1 = MyBase.Columns("d1")
            Me.columnd2 = MyBase.Columns("d2")
            Me.columnd3 = MyBase.Columns("d3")
            Me.columnd4 = MyBase.Columns("d4")
            Me.columnd5 = MyBase.Columns("d5")
            Me.columnd6 = MyBase.Columns("d6")
            Me.columnd7 = MyBase.Columns("d7")
            Me.columnd8 = MyBase.Columns("d8")
            Me.columnd9 = MyBase.Columns("d9")
            Me.columnd10 = MyBase.Columns("d10")
            Me.columnd11 = MyBase.Columns("d11")
            Me.columnd12 = MyBase.Columns("d12")
            Me.columnd13 = MyBase.Columns("d13")
            Me.columnd14 = MyBase.Columns("d14")
            Me.columnd15 = MyBase.Columns("d15")
            Me.columnd16 = MyBase.Columns("d16")
            Me.columnd17 = MyBase.Columns("d17")
            Me.columnd18 = MyBase.Columns("d18")
            Me.columnd19 = MyBase.Columns("d19")
            Me.columnd20 = MyBase.Columns("d20")
            Me.columnd21 = MyBase.Columns("d21")
            Me.columnd22 = MyBase.Columns("d22")
            Me.columnd23 = MyBase.Columns("d23")
            Me.columnd24 = MyBase.Columns("d24")
            Me.columnd25 = MyBase.Columns("d25")
            Me.columnd26 = MyBase.Columns("d26")
            Me.columnd27 = MyBase.Columns("d27")
            Me.columnd28 = MyBase.Columns("d28")
            Me.columnd29 = MyBase.Columns("d29")
            Me.columnd30 = MyBase.Columns("d30")
            Me.columnd31 = MyBase.Columns("d31")
            Me.columndata = MyBase.Columns("data")
            Me.columnNroFabricacao = MyBase.Columns("NroFabricacao")
            Me.columnobs = MyBase.Columns("obs")
            Me.columncodigoacesso = MyBase.Columns("codigoacesso")
            Me.columnemail = MyBase.Columns("email")
            Me.columnfone = MyBase.Columns("fone")
            Me.columncontato = MyBase.Columns("contato")
            Me.columnECF = MyBase.Columns("ECF")
            Me.columnNFVC = MyBase.Columns("NFVC")
            Me.columnContaDebito = MyBase.Columns("ContaDebito")
            Me.columnContaCredito = MyBase.Columns("ContaCredito")
            Me.columnPastaRFDCli = MyBase.Columns("PastaRFDCli")
            Me.columnNotificacao = MyBase.Columns("Notificacao")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnmodelo = MyBase.Columns("modelo")
            Me.columnDataMovimento = MyBase.Columns("DataMovimento")
            Me.columnDataMovimentoAte = MyBase.Columns("DataMovimentoAte")
            Me.columnSeqRecepcao = MyBase.Columns("SeqRecepcao")
            Me.columnDataHoraRecepcao = MyBase.Columns("DataHoraRecepcao")
            Me.columnMicrocomputador = MyBase.Columns("Microcomputador")
            Me.columnNomeArquivo = MyBase.Columns("NomeArquivo")
            Me.columnQtdeRegistros = MyBase.Columns("QtdeRegistros")
            Me.columnDataHoraGeracao = MyBase.Columns("DataHoraGeracao")
            Me.columnCaminhoGeracao = MyBase.Columns("CaminhoGeracao")
            Me.columnUsuarioGeração = MyBase.Columns("UsuarioGeração")
            Me.columnobs1 = MyBase.Columns("obs1")
            Me.columnobs2 = MyBase.Columns("obs2")
            Me.columnvalor = MyBase.Columns("valor")
            Me.columnvalor2 = MyBase.Columns("valor2")
            Me.columnvalor3 = MyBase.Columns("valor3")
            Me.columnvalor4 = MyBase.Columns("valor4")
            Me.columnvaluni = MyBase.Columns("valuni")
            Me.columnqtde = MyBase.Columns("qtde")
            Me.columnqtde2 = MyBase.Columns("qtde2")
            Me.columnGTInicial = MyBase.Columns("GTInicial")
            Me.columnGTFinal = MyBase.Columns("GTFinal")
            Me.columnInicial = MyBase.Columns("Inicial")
            Me.columnFinal = MyBase.Columns("Final")
            Me.columnvalor5 = MyBase.Columns("valor5")
            Me.columnvalor6 = MyBase.Columns("valor6")
            Me.columnvalor7 = MyBase.Columns("valor7")
            Me.columnvalor8 = MyBase.Columns("valor8")
            Me.columnvalor9 = MyBase.Columns("valor9")
            Me.columnvalor10 = MyBase.Columns("valor10")
            Me.columnvalor11 = MyBase.Columns("valor11")
            Me.columnComGrandTotal = MyBase.Columns("ComGrandTotal")
            Me.columnCRZ = MyBase.Columns("CRZ")
            Me.columnvalor12 = MyBase.Columns("valor12")
            Me.columnTotalizador = MyBase.Columns("Totalizador")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnestacao = New Global.System.Data.DataColumn("estacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestacao)
            Me.columnIdentificacao = New Global.System.Data.DataColumn("Identificacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdentificacao)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            Me.columnd1 = New Global.System.Data.DataColumn("d1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd1)
            Me.columnd2 = New Global.System.Data.DataColumn("d2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd2)
            Me.columnd3 = New Global.System.Data.DataColumn("d3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd3)
            Me.columnd4 = New Global.System.Data.DataColumn("d4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd4)
            Me.columnd5 = New Global.System.Data.DataColumn("d5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd5)
            Me.columnd6 = New Global.System.Data.DataColumn("d6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd6)
            Me.columnd7 = New Global.System.Data.DataColumn("d7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd7)
            Me.columnd8 = New Global.System.Data.DataColumn("d8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd8)
            Me.columnd9 = New Global.System.Data.DataColumn("d9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd9)
            Me.columnd10 = New Global.System.Data.DataColumn("d10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd10)
            Me.columnd11 = New Global.System.Data.DataColumn("d11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd11)
            Me.columnd12 = New Global.System.Data.DataColumn("d12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd12)
            Me.columnd13 = New Global.System.Data.DataColumn("d13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd13)
            Me.columnd14 = New Global.System.Data.DataColumn("d14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd14)
            Me.columnd15 = New Global.System.Data.DataColumn("d15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd15)
            Me.columnd16 = New Global.System.Data.DataColumn("d16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd16)
            Me.columnd17 = New Global.System.Data.DataColumn("d17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd17)
            Me.columnd18 = New Global.System.Data.DataColumn("d18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd18)
            Me.columnd19 = New Global.System.Data.DataColumn("d19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd19)
            Me.columnd20 = New Global.System.Data.DataColumn("d20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd20)
            Me.columnd21 = New Global.System.Data.DataColumn("d21", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd21)
            Me.columnd22 = New Global.System.Data.DataColumn("d22", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd22)
            Me.columnd23 = New Global.System.Data.DataColumn("d23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd23)
            Me.columnd24 = New Global.System.Data.DataColumn("d24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd24)
            Me.columnd25 = New Global.System.Data.DataColumn("d25", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd25)
            Me.columnd26 = New Global.System.Data.DataColumn("d26", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd26)
            Me.columnd27 = New Global.System.Data.DataColumn("d27", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd27)
            Me.columnd28 = New Global.System.Data.DataColumn("d28", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd28)
            Me.columnd29 = New Global.System.Data.DataColumn("d29", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd29)
            Me.columnd30 = New Global.System.Data.DataColumn("d30", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd30)
            Me.columnd31 = New Global.System.Data.DataColumn("d31", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnd31)
            Me.columndata = New Global.System.Data.DataColumn("data", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndata)
            Me.columnNroFabricacao = New Global.System.Data.DataColumn("NroFabricacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNroFabricacao)
            Me.columnobs = New Global.System.Data.DataColumn("obs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs)
            Me.columncodigoacesso = New Global.System.Data.DataColumn("codigoacesso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigoacesso)
            Me.columnemail = New Global.System.Data.DataColumn("email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail)
            Me.columnfone = New Global.System.Data.DataColumn("fone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfone)
            Me.columncontato = New Global.System.Data.DataColumn("contato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontato)
            Me.columnECF = New Global.System.Data.DataColumn("ECF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECF)
            Me.columnNFVC = New Global.System.Data.DataColumn("NFVC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNFVC)
            Me.columnContaDebito = New Global.System.Data.DataColumn("ContaDebito", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContaDebito)
            Me.columnContaCredito = New Global.System.Data.DataColumn("ContaCredito", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContaCredito)
            Me.columnPastaRFDCli = New Global.System.Data.DataColumn("PastaRFDCli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPastaRFDCli)
            Me.columnNotificacao = New Global.System.Data.DataColumn("Notificacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotificacao)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnmodelo = New Global.System.Data.DataColumn("modelo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmodelo)
            Me.columnDataMovimento = New Global.System.Data.DataColumn("DataMovimento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataMovimento)
            Me.columnDataMovimentoAte = New Global.System.Data.DataColumn("DataMovimentoAte", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataMovimentoAte)
            Me.columnSeqRecepcao = New Global.System.Data.DataColumn("SeqRecepcao", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeqRecepcao)
            Me.columnDataHoraRecepcao = New Global.System.Data.DataColumn("DataHoraRecepcao", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraRecepcao)
            Me.columnMicrocomputador = New Global.System.Data.DataColumn("Microcomputador", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMicrocomputador)
            Me.columnNomeArquivo = New Global.System.Data.DataColumn("NomeArquivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeArquivo)
            Me.columnQtdeRegistros = New Global.System.Data.DataColumn("QtdeRegistros", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtdeRegistros)
            Me.columnDataHoraGeracao = New Global.System.Data.DataColumn("DataHoraGeracao", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraGeracao)
            Me.columnCaminhoGeracao = New Global.System.Data.DataColumn("CaminhoGeracao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaminhoGeracao)
            Me.columnUsuarioGeração = New Global.System.Data.DataColumn("UsuarioGeração", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsuarioGeração)
            Me.columnobs1 = New Global.System.Data.DataColumn("obs1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs1)
            Me.columnobs2 = New Global.System.Data.DataColumn("obs2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs2)
            Me.columnvalor = New Global.System.Data.DataColumn("valor", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor)
            Me.columnvalor2 = New Global.System.Data.DataColumn("valor2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor2)
            Me.columnvalor3 = New Global.System.Data.DataColumn("valor3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor3)
            Me.columnvalor4 = New Global.System.Data.DataColumn("valor4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor4)
            Me.columnvaluni = New Global.System.Data.DataColumn("valuni", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvaluni)
            Me.columnqtde = New Global.System.Data.DataColumn("qtde", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnqtde)
            Me.columnqtde2 = New Global.System.Data.DataColumn("qtde2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnqtde2)
            Me.columnGTInicial = New Global.System.Data.DataColumn("GTInicial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGTInicial)
            Me.columnGTFinal = New Global.System.Data.DataColumn("GTFinal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGTFinal)
            Me.columnInicial = New Global.System.Data.DataColumn("Inicial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInicial)
            Me.columnFinal = New Global.System.Data.DataColumn("Final", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinal)
            Me.columnvalor5 = New Global.System.Data.DataColumn("valor5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor5)
            Me.columnvalor6 = New Global.System.Data.DataColumn("valor6", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor6)
            Me.columnvalor7 = New Global.System.Data.DataColumn("valor7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor7)
            Me.columnvalor8 = New Global.System.Data.DataColumn("valor8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor8)
            Me.columnvalor9 = New Global.System.Data.DataColumn("valor9", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor9)
            Me.columnvalor10 = New Global.System.Data.DataColumn("valor10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor10)
            Me.columnvalor11 = New Global.System.Data.DataColumn("valor11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor11)
            Me.columnComGrandTotal = New Global.System.Data.DataColumn("ComGrandTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComGrandTotal)
            Me.columnCRZ = New Global.System.Data.DataColumn("CRZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRZ)
            Me.columnvalor12 = New Global.System.Data.DataColumn("valor12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor12)
            Me.columnTotalizador = New Global.System.Data.DataColumn("Totalizador", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalizador)
            Me.columnestacao.MaxLength = 30
            Me.columnIdentificacao.MaxLength = 14
            Me.columnNome.MaxLength = 40
            Me.columnNroFabricacao.MaxLength = 20
            Me.columnobs.MaxLength = 50
            Me.columncodigoacesso.MaxLength = 4
            Me.columnemail.MaxLength = 60
            Me.columnfone.MaxLength = 15
            Me.columncontato.MaxLength = 40
            Me.columnECF.MaxLength = 1
            Me.columnNFVC.MaxLength = 1
            Me.columnContaDebito.MaxLength = 12
            Me.columnContaCredito.MaxLength = 12
            Me.columnPastaRFDCli.MaxLength = 80
            Me.columnNotificacao.MaxLength = 1
            Me.columnStatus.MaxLength = 1
            Me.columnmodelo.MaxLength = 5
            Me.columnMicrocomputador.MaxLength = 30
            Me.columnNomeArquivo.MaxLength = 60
            Me.columnCaminhoGeracao.MaxLength = 100
            Me.columnUsuarioGeração.MaxLength = 30
            Me.columnobs1.MaxLength = 150
            Me.columnobs2.MaxLength = 2048
            Me.columnGTInicial.MaxLength = 20
            Me.columnInicial.MaxLength = 15
            Me.columnFinal.MaxLength = 15
            Me.ExtendedProperties.Add("Generator_TablePropName", "_relatorio")
            Me.ExtendedProperties.Add("Generator_UserTableName", "relatorio")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrelatorioRow() As relatorioRow
            Return CType(Me.NewRow,relatorioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New relatorioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(relatorioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.relatorioRowChangedEvent) Is Nothing) Then
                RaiseEvent relatorioRowChanged(Me, New relatorioRowChangeEvent(CType(e.Row,relatorioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.relatorioRowChangingEvent) Is Nothing) Then
                RaiseEvent relatorioRowChanging(Me, New relatorioRowChangeEvent(CType(e.Row,relatorioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.relatorioRowDeletedEvent) Is Nothing) Then
                RaiseEvent relatorioRowDeleted(Me, New relatorioRowChangeEvent(CType(e.Row,relatorioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.relatorioRowDeletingEvent) Is Nothing) Then
                RaiseEvent relatorioRowDeleting(Me, New relatorioRowChangeEvent(CType(e.Row,relatorioRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
