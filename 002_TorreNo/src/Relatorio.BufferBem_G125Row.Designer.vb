Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProdutorRuralDetalhadoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'ProdutorRuralDetalhado' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As Date
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.DT_DOCColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'ProdutorRuralDetalhado' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'ProdutorRuralDetalhado' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ITEM' in table 'ProdutorRuralDetalhado' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_DOC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.VL_DOCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_DOC' in table 'ProdutorRuralDetalhado' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.VL_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_DEVOLUCAO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.VL_DEVOLUCAOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_DEVOLUCAO' in table 'ProdutorRuralDetalhado' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.VL_DEVOLUCAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrazaosocialNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.razaosocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrazaosocialNull()
            Me(Me.tableProdutorRuralDetalhado.razaosocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableProdutorRuralDetalhado.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableProdutorRuralDetalhado.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableProdutorRuralDetalhado.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableProdutorRuralDetalhado.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.VL_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ITEMNull()
            Me(Me.tableProdutorRuralDetalhado.VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_DOCNull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.VL_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_DOCNull()
            Me(Me.tableProdutorRuralDetalhado.VL_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_DEVOLUCAONull() As Boolean
            Return Me.IsNull(Me.tableProdutorRuralDetalhado.VL_DEVOLUCAOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_DEVOLUCAONull()
            Me(Me.tableProdutorRuralDetalhado.VL_DEVOLUCAOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BufferBem_G125Row
        Inherits Global.System.Data.DataRow
        
        Private tableBufferBem_G125 As BufferBem_G125DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBufferBem_G125 = CType(Me.Table,BufferBem_G125DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_IND_BEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.COD_IND_BEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_IND_BEM' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.COD_IND_BEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipo' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VidaUtilMeses() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.VidaUtilMesesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VidaUtilMeses' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.VidaUtilMesesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoUsoBem() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DescricaoUsoBemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoUsoBem' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DescricaoUsoBemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContaContabilBem() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.ContaContabilBemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContaContabilBem' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.ContaContabilBemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoContaContabil() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DescricaoContaContabilColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoContaContabil' in table 'BufferBem_G125' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DescricaoContaContabilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_MOV() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DT_MOVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_MOV' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DT_MOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIPO_MOV() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.TIPO_MOVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIPO_MOV' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.TIPO_MOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_OP() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_OPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_OP' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_OPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_ST() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_STColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_ST' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_FRT() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_FRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_FRT' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_FRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IMOB_ICMS_DIF() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_DIFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IMOB_ICMS_DIF' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_DIFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_PARC() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.NUM_PARCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_PARC' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.NUM_PARCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_PARC_PASS() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.VL_PARC_PASSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_PARC_PASS' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.VL_PARC_PASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CentroCusto() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.CentroCustoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CentroCusto' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.CentroCustoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoBemPrincipal() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.CodigoBemPrincipalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoBemPrincipal' in table 'BufferBem_G125' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.CodigoBemPrincipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoBemPrincipal() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DescricaoBemPrincipalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoBemPrincipal' in table 'BufferBem_G125' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DescricaoBemPrincipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContaBemPrincipal() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.ContaBemPrincipalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContaBemPrincipal' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.ContaBemPrincipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoContaBemPrincipal() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DescricaoContaBemPrincipalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoContaBemPrincipal' in table 'BufferBem_G125' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DescricaoContaBemPrincipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHV_NFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.CHV_NFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHV_NFE' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.CHV_NFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPF() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.CNPJCPFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPF' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.CNPJCPFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RAZAOSOCIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableBufferBem_G125.RAZAOSOCIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RAZAOSOCIAL' in table 'BufferBem_G125' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBufferBem_G125.RAZAOSOCIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableBufferBem_G125.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableBufferBem_G125.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableBufferBem_G125.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
