Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Portaria66CFOPEntradasRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'Portaria66CFOPEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CONTABIL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.VL_CONTABILColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CONTABIL' in table 'Portaria66CFOPEntradas' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.VL_CONTABILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISENTOS_N_TRIB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.ISENTOS_N_TRIBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISENTOS_N_TRIB' in table 'Portaria66CFOPEntradas' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.ISENTOS_N_TRIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.OUTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTROS' in table 'Portaria66CFOPEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.OUTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST' in table 'Portaria66CFOPEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'Portaria66CFOPEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tablePortaria66CFOPEntradas.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tablePortaria66CFOPEntradas.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_CONTABILNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.VL_CONTABILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CONTABILNull()
            Me(Me.tablePortaria66CFOPEntradas.VL_CONTABILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISENTOS_N_TRIBNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.ISENTOS_N_TRIBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISENTOS_N_TRIBNull()
            Me(Me.tablePortaria66CFOPEntradas.ISENTOS_N_TRIBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOUTROSNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.OUTROSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOUTROSNull()
            Me(Me.tablePortaria66CFOPEntradas.OUTROSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTNull()
            Me(Me.tablePortaria66CFOPEntradas.STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IPINull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPEntradas.VL_IPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IPINull()
            Me(Me.tablePortaria66CFOPEntradas.VL_IPIColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Portaria66CFOPSaidasRow
        Inherits Global.System.Data.DataRow
        
        Private tablePortaria66CFOPSaidas As Portaria66CFOPSaidasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePortaria66CFOPSaidas = CType(Me.Table,Portaria66CFOPSaidasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'Portaria66CFOPSaidas' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'Portaria66CFOPSaidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CONTABIL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.VL_CONTABILColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CONTABIL' in table 'Portaria66CFOPSaidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.VL_CONTABILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISENTOS_N_TRIB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.ISENTOS_N_TRIBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISENTOS_N_TRIB' in table 'Portaria66CFOPSaidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.ISENTOS_N_TRIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.OUTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTROS' in table 'Portaria66CFOPSaidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.OUTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST' in table 'Portaria66CFOPSaidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPSaidas.VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'Portaria66CFOPSaidas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPSaidas.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tablePortaria66CFOPSaidas.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tablePortaria66CFOPSaidas.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_CONTABILNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.VL_CONTABILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CONTABILNull()
            Me(Me.tablePortaria66CFOPSaidas.VL_CONTABILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISENTOS_N_TRIBNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.ISENTOS_N_TRIBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISENTOS_N_TRIBNull()
            Me(Me.tablePortaria66CFOPSaidas.ISENTOS_N_TRIBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOUTROSNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.OUTROSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOUTROSNull()
            Me(Me.tablePortaria66CFOPSaidas.OUTROSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTNull()
            Me(Me.tablePortaria66CFOPSaidas.STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IPINull() As Boolean
            Return Me.IsNull(Me.tablePortaria66CFOPSaidas.VL_IPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IPINull()
            Me(Me.tablePortaria66CFOPSaidas.VL_IPIColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Portaria66Row
        Inherits Global.System.Data.DataRow
        
        Private tablePortaria66 As Portaria66DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePortaria66 = CType(Me.Table,Portaria66DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CONTABIL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.VL_CONTABILColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CONTABIL' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.VL_CONTABILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISENTOS_N_TRIB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.ISENTOS_N_TRIBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISENTOS_N_TRIB' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.ISENTOS_N_TRIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.OUTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTROS' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.OUTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModeloDocumento() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.ModeloDocumentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModeloDocumento' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.ModeloDocumentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipo' in table 'Portaria66' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tablePortaria66.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tablePortaria66.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_CONTABILNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.VL_CONTABILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CONTABILNull()
            Me(Me.tablePortaria66.VL_CONTABILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISENTOS_N_TRIBNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.ISENTOS_N_TRIBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISENTOS_N_TRIBNull()
            Me(Me.tablePortaria66.ISENTOS_N_TRIBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOUTROSNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.OUTROSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOUTROSNull()
            Me(Me.tablePortaria66.OUTROSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTNull()
            Me(Me.tablePortaria66.STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTNull()
            Me(Me.tablePortaria66.CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IPINull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.VL_IPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IPINull()
            Me(Me.tablePortaria66.VL_IPIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModeloDocumentoNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.ModeloDocumentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModeloDocumentoNull()
            Me(Me.tablePortaria66.ModeloDocumentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoNull() As Boolean
            Return Me.IsNull(Me.tablePortaria66.TipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoNull()
            Me(Me.tablePortaria66.TipoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ProdutorRuralDetalhadoRow
        Inherits Global.System.Data.DataRow
        
        Private tableProdutorRuralDetalhado As ProdutorRuralDetalhadoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProdutorRuralDetalhado = CType(Me.Table,ProdutorRuralDetalhadoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property razaosocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.razaosocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'razaosocial' in table 'ProdutorRuralDetalhado' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.razaosocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableProdutorRuralDetalhado.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'ProdutorRuralDetalhado' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableProdutorRuralDetalhado.COD_PARTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
