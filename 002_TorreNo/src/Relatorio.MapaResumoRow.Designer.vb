Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SubstituicaoExternaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorPautaNull()
            Me(Me.tableSubstituicaoExterna.ValorPautaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIVAUsadoCalculo_ValorPautaNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.IVAUsadoCalculo_ValorPautaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIVAUsadoCalculo_ValorPautaNull()
            Me(Me.tableSubstituicaoExterna.IVAUsadoCalculo_ValorPautaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsObservavaoNull() As Boolean
            Return Me.IsNull(Me.tableSubstituicaoExterna.ObservavaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetObservavaoNull()
            Me(Me.tableSubstituicaoExterna.ObservavaoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MapaResumoRow
        Inherits Global.System.Data.DataRow
        
        Private tableMapaResumo As MapaResumoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMapaResumo = CType(Me.Table,MapaResumoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Identificacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.IdentificacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Identificacao' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.IdentificacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nome() As String
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.NomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nome' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.NomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NroFabricacao() As String
            Get
                Return CType(Me(Me.tableMapaResumo.NroFabricacaoColumn),String)
            End Get
            Set
                Me(Me.tableMapaResumo.NroFabricacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PDV() As String
            Get
                Return CType(Me(Me.tableMapaResumo.PDVColumn),String)
            End Get
            Set
                Me(Me.tableMapaResumo.PDVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataMovimento() As Date
            Get
                Return CType(Me(Me.tableMapaResumo.DataMovimentoColumn),Date)
            End Get
            Set
                Me(Me.tableMapaResumo.DataMovimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tDia() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tDiaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tDia' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tDiaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tCANtDesc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tCANtDescColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tCANtDesc' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tCANtDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tContabil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tContabilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tContabil' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tContabilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tSUBST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tSUBSTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tSUBST' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tSUBSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't07' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.GTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GT' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.GTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COOCuponsPrimeiro() As String
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.COOCuponsPrimeiroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COOCuponsPrimeiro' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.COOCuponsPrimeiroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COOCuponsUltimo() As String
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.COOCuponsUltimoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COOCuponsUltimo' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.COOCuponsUltimoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tOutro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tOutroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tOutro' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tOutroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't12' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't18' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t25() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t25Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't25' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tISENTO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tISENTOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tISENTO' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tISENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tDebitado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tDebitadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tDebitado' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tDebitadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tISS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tISSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tISS' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tISSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CRZ() As String
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.CRZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CRZ' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.CRZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tNTrib() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tNTribColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tNTrib' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tNTribColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tDinheiro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tDinheiroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tDinheiro' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tDinheiroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tOutroMeio() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.tOutroMeioColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tOutroMeio' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.tOutroMeioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't08' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't13' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't19' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t26Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't26' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't17' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't09' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't14' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't20' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't27' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Seq() As String
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.SeqColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Seq' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.SeqColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property t11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMapaResumo.t11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 't11' in table 'MapaResumo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMapaResumo.t11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIdentificacaoNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.IdentificacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIdentificacaoNull()
            Me(Me.tableMapaResumo.IdentificacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNomeNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.NomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNomeNull()
            Me(Me.tableMapaResumo.NomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstDiaNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tDiaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettDiaNull()
            Me(Me.tableMapaResumo.tDiaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstCANtDescNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tCANtDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettCANtDescNull()
            Me(Me.tableMapaResumo.tCANtDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstContabilNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tContabilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettContabilNull()
            Me(Me.tableMapaResumo.tContabilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstSUBSTNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tSUBSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettSUBSTNull()
            Me(Me.tableMapaResumo.tSUBSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ist07Null() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.t07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sett07Null()
            Me(Me.tableMapaResumo.t07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGTNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.GTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGTNull()
            Me(Me.tableMapaResumo.GTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOOCuponsPrimeiroNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.COOCuponsPrimeiroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOOCuponsPrimeiroNull()
            Me(Me.tableMapaResumo.COOCuponsPrimeiroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOOCuponsUltimoNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.COOCuponsUltimoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOOCuponsUltimoNull()
            Me(Me.tableMapaResumo.COOCuponsUltimoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstOutroNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tOutroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettOutroNull()
            Me(Me.tableMapaResumo.tOutroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ist12Null() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.t12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sett12Null()
            Me(Me.tableMapaResumo.t12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ist18Null() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.t18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sett18Null()
            Me(Me.tableMapaResumo.t18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ist25Null() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.t25Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sett25Null()
            Me(Me.tableMapaResumo.t25Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstISENTONull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tISENTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettISENTONull()
            Me(Me.tableMapaResumo.tISENTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstDebitadoNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tDebitadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettDebitadoNull()
            Me(Me.tableMapaResumo.tDebitadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstISSNull() As Boolean
            Return Me.IsNull(Me.tableMapaResumo.tISSColumn)
        End Function
        
    End Class
    
End Class
