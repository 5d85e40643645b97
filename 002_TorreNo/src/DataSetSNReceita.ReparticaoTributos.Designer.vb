Option Strict Off
Option Explicit On

Partial Public Class DataSetSNReceita
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DetalhamentoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IPI() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.IPIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IPI' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceitaBrutaNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.ReceitaBrutaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceitaBrutaNull()
            Me(Me.tableDetalhamento.ReceitaBrutaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTPisCofinsNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.CSTPisCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTPisCofinsNull()
            Me(Me.tableDetalhamento.CSTPisCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescCSTPisCofinsNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.DescCSTPisCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescCSTPisCofinsNull()
            Me(Me.tableDetalhamento.DescCSTPisCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSOSNICMSNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.CSOSNICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSOSNICMSNull()
            Me(Me.tableDetalhamento.CSOSNICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoCSTICMSNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.DescricaoCSTICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoCSTICMSNull()
            Me(Me.tableDetalhamento.DescricaoCSTICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRPJNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.IRPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRPJNull()
            Me(Me.tableDetalhamento.IRPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSLLNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.CSLLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSLLNull()
            Me(Me.tableDetalhamento.CSLLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOFINSNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.COFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOFINSNull()
            Me(Me.tableDetalhamento.COFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPISNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.PISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPISNull()
            Me(Me.tableDetalhamento.PISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINSSCPPNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.INSSCPPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINSSCPPNull()
            Me(Me.tableDetalhamento.INSSCPPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSNull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSNull()
            Me(Me.tableDetalhamento.ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIPINull() As Boolean
            Return Me.IsNull(Me.tableDetalhamento.IPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIPINull()
            Me(Me.tableDetalhamento.IPIColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReceitaAnoCalendarioRow
        Inherits Global.System.Data.DataRow
        
        Private tableReceitaAnoCalendario As ReceitaAnoCalendarioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceitaAnoCalendario = CType(Me.Table,ReceitaAnoCalendarioDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaAnoCalendario.dataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'ReceitaAnoCalendario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaAnoCalendario.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaAnoCalendario.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'ReceitaAnoCalendario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaAnoCalendario.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tableReceitaAnoCalendario.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tableReceitaAnoCalendario.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableReceitaAnoCalendario.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableReceitaAnoCalendario.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReceitaBrutaAcumuladaProvRow
        Inherits Global.System.Data.DataRow
        
        Private tableReceitaBrutaAcumuladaProv As ReceitaBrutaAcumuladaProvDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceitaBrutaAcumuladaProv = CType(Me.Table,ReceitaBrutaAcumuladaProvDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaBrutaAcumuladaProv.dataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'ReceitaBrutaAcumuladaProv' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaBrutaAcumuladaProv.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaBrutaAcumuladaProv.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'ReceitaBrutaAcumuladaProv' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaBrutaAcumuladaProv.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tableReceitaBrutaAcumuladaProv.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tableReceitaBrutaAcumuladaProv.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableReceitaBrutaAcumuladaProv.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableReceitaBrutaAcumuladaProv.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReceitaBrutaAcumuladaRow
        Inherits Global.System.Data.DataRow
        
        Private tableReceitaBrutaAcumulada As ReceitaBrutaAcumuladaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceitaBrutaAcumulada = CType(Me.Table,ReceitaBrutaAcumuladaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaBrutaAcumulada.dataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'ReceitaBrutaAcumulada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaBrutaAcumulada.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaBrutaAcumulada.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'ReceitaBrutaAcumulada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaBrutaAcumulada.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tableReceitaBrutaAcumulada.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tableReceitaBrutaAcumulada.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableReceitaBrutaAcumulada.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableReceitaBrutaAcumulada.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReceitaAnoAnteriorRow
        Inherits Global.System.Data.DataRow
        
        Private tableReceitaAnoAnterior As ReceitaAnoAnteriorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceitaAnoAnterior = CType(Me.Table,ReceitaAnoAnteriorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaAnoAnterior.dataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'ReceitaAnoAnterior' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaAnoAnterior.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaAnoAnterior.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'ReceitaAnoAnterior' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaAnoAnterior.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tableReceitaAnoAnterior.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tableReceitaAnoAnterior.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableReceitaAnoAnterior.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableReceitaAnoAnterior.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReceitaAnoAnteriorProvRow
        Inherits Global.System.Data.DataRow
        
        Private tableReceitaAnoAnteriorProv As ReceitaAnoAnteriorProvDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceitaAnoAnteriorProv = CType(Me.Table,ReceitaAnoAnteriorProvDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaAnoAnteriorProv.dataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'ReceitaAnoAnteriorProv' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaAnoAnteriorProv.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tableReceitaAnoAnteriorProv.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'ReceitaAnoAnteriorProv' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReceitaAnoAnteriorProv.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tableReceitaAnoAnteriorProv.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tableReceitaAnoAnteriorProv.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableReceitaAnoAnteriorProv.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableReceitaAnoAnteriorProv.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InfoCaixaEntradaRow
        Inherits Global.System.Data.DataRow
        
        Private tableInfoCaixaEntrada As InfoCaixaEntradaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInfoCaixaEntrada = CType(Me.Table,InfoCaixaEntradaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nome() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfoCaixaEntrada.NomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nome' in table 'InfoCaixaEntrada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfoCaixaEntrada.NomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfoCaixaEntrada.CNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJ' in table 'InfoCaixaEntrada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfoCaixaEntrada.CNPJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Periodo() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfoCaixaEntrada.PeriodoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Periodo' in table 'InfoCaixaEntrada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfoCaixaEntrada.PeriodoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNomeNull() As Boolean
            Return Me.IsNull(Me.tableInfoCaixaEntrada.NomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNomeNull()
            Me(Me.tableInfoCaixaEntrada.NomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJNull() As Boolean
            Return Me.IsNull(Me.tableInfoCaixaEntrada.CNPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJNull()
            Me(Me.tableInfoCaixaEntrada.CNPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeriodoNull() As Boolean
            Return Me.IsNull(Me.tableInfoCaixaEntrada.PeriodoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeriodoNull()
            Me(Me.tableInfoCaixaEntrada.PeriodoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ReparticaoTributosRow
        Inherits Global.System.Data.DataRow
        
        Private tableReparticaoTributos As ReparticaoTributosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReparticaoTributos = CType(Me.Table,ReparticaoTributosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Totais() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.TotaisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Totais' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.TotaisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.IRPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRPJ' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.IRPJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSLL() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.CSLLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSLL' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.CSLLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COFINS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.COFINSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COFINS' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.COFINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.PISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIS' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.PISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CPP() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.CPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPP' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.CPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReparticaoTributos.ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ICMS' in table 'ReparticaoTributos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReparticaoTributos.ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotaisNull() As Boolean
            Return Me.IsNull(Me.tableReparticaoTributos.TotaisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotaisNull()
            Me(Me.tableReparticaoTributos.TotaisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRPJNull() As Boolean
            Return Me.IsNull(Me.tableReparticaoTributos.IRPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRPJNull()
            Me(Me.tableReparticaoTributos.IRPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSLLNull() As Boolean
            Return Me.IsNull(Me.tableReparticaoTributos.CSLLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSLLNull()
            Me(Me.tableReparticaoTributos.CSLLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOFINSNull() As Boolean
            Return Me.IsNull(Me.tableReparticaoTributos.COFINSColumn)
        End Function
        
    End Class
    
End Class
