Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ApuracaoIRPJCSLLRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SaldoCredorPeriodoAnterior() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAnteriorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaldoCredorPeriodoAnterior' in table 'ApuracaoIRPJCSLL' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAnteriorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorIRCompensado() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.ValorIRCompensadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorIRCompensado' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.ValorIRCompensadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRaPagar() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.IRaPagarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRaPagar' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.IRaPagarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SaldoCredorPeriodoSeguinte() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaldoCredorPeriodoSeguinte' in table 'ApuracaoIRPJCSLL' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Presuncao12() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.Presuncao12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Presuncao12' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.Presuncao12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Presuncao320() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.Presuncao320Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Presuncao320' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.Presuncao320Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCalculoCSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.BaseCalculoCSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCalculoCSocial' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.BaseCalculoCSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GanhosDevidoCapitais() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.GanhosDevidoCapitaisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GanhosDevidoCapitais' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.GanhosDevidoCapitaisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContribuicaoSocialDevida() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialDevidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContribuicaoSocialDevida' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialDevidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SaldoCredorPeriodoAnt() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaldoCredorPeriodoAnt' in table 'ApuracaoIRPJCSLL' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorCSocialRetido() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.ValorCSocialRetidoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorCSocialRetido' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.ValorCSocialRetidoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContribuicaoSocialPagar() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialPagarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContribuicaoSocialPagar' in table 'ApuracaoIRPJCSLL' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialPagarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SaldoCredorPeriodoSeguinte2() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinte2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaldoCredorPeriodoSeguinte2' in table 'ApuracaoIRPJCSLL' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinte2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FatAcumuladoAtePeriodo() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.FatAcumuladoAtePeriodoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FatAcumuladoAtePeriodo' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.FatAcumuladoAtePeriodoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresuncao16Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.Presuncao16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresuncao16Null()
            Me(Me.tableApuracaoIRPJCSLL.Presuncao16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresuncao8Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.Presuncao8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresuncao8Null()
            Me(Me.tableApuracaoIRPJCSLL.Presuncao8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresuncao160Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.Presuncao160Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresuncao160Null()
            Me(Me.tableApuracaoIRPJCSLL.Presuncao160Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresuncao32Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.Presuncao32Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresuncao32Null()
            Me(Me.tableApuracaoIRPJCSLL.Presuncao32Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLucroPresumidoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.LucroPresumidoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLucroPresumidoNull()
            Me(Me.tableApuracaoIRPJCSLL.LucroPresumidoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOutrasReceitasGanhosCapitalNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.OutrasReceitasGanhosCapitalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOutrasReceitasGanhosCapitalNull()
            Me(Me.tableApuracaoIRPJCSLL.OutrasReceitasGanhosCapitalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRSobreGanhoCapitalNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.IRSobreGanhoCapitalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRSobreGanhoCapitalNull()
            Me(Me.tableApuracaoIRPJCSLL.IRSobreGanhoCapitalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCalculoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.BaseCalculoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCalculoNull()
            Me(Me.tableApuracaoIRPJCSLL.BaseCalculoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImpostoRendaNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.ImpostoRendaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImpostoRendaNull()
            Me(Me.tableApuracaoIRPJCSLL.ImpostoRendaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdicoesCalculosNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.AdicoesCalculosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdicoesCalculosNull()
            Me(Me.tableApuracaoIRPJCSLL.AdicoesCalculosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdicionalNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.AdicionalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdicionalNull()
            Me(Me.tableApuracaoIRPJCSLL.AdicionalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRAdicionalNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.IRAdicionalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRAdicionalNull()
            Me(Me.tableApuracaoIRPJCSLL.IRAdicionalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRendimentoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.RendimentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRendimentoNull()
            Me(Me.tableApuracaoIRPJCSLL.RendimentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRRFNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.IRRFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRRFNull()
            Me(Me.tableApuracaoIRPJCSLL.IRRFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRDevidoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.IRDevidoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRDevidoNull()
            Me(Me.tableApuracaoIRPJCSLL.IRDevidoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSaldoCredorPeriodoAnteriorNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAnteriorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSaldoCredorPeriodoAnteriorNull()
            Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAnteriorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorIRCompensadoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.ValorIRCompensadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorIRCompensadoNull()
            Me(Me.tableApuracaoIRPJCSLL.ValorIRCompensadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIRaPagarNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.IRaPagarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIRaPagarNull()
            Me(Me.tableApuracaoIRPJCSLL.IRaPagarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSaldoCredorPeriodoSeguinteNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSaldoCredorPeriodoSeguinteNull()
            Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresuncao12Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.Presuncao12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresuncao12Null()
            Me(Me.tableApuracaoIRPJCSLL.Presuncao12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresuncao320Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.Presuncao320Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresuncao320Null()
            Me(Me.tableApuracaoIRPJCSLL.Presuncao320Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCalculoCSocialNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.BaseCalculoCSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCalculoCSocialNull()
            Me(Me.tableApuracaoIRPJCSLL.BaseCalculoCSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGanhosDevidoCapitaisNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.GanhosDevidoCapitaisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGanhosDevidoCapitaisNull()
            Me(Me.tableApuracaoIRPJCSLL.GanhosDevidoCapitaisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContribuicaoSocialDevidaNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialDevidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContribuicaoSocialDevidaNull()
            Me(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialDevidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSaldoCredorPeriodoAntNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSaldoCredorPeriodoAntNull()
            Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoAntColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCSocialRetidoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.ValorCSocialRetidoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCSocialRetidoNull()
            Me(Me.tableApuracaoIRPJCSLL.ValorCSocialRetidoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContribuicaoSocialPagarNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialPagarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContribuicaoSocialPagarNull()
            Me(Me.tableApuracaoIRPJCSLL.ContribuicaoSocialPagarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSaldoCredorPeriodoSeguinte2Null() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinte2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSaldoCredorPeriodoSeguinte2Null()
            Me(Me.tableApuracaoIRPJCSLL.SaldoCredorPeriodoSeguinte2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFatAcumuladoAtePeriodoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoIRPJCSLL.FatAcumuladoAtePeriodoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFatAcumuladoAtePeriodoNull()
            Me(Me.tableApuracaoIRPJCSLL.FatAcumuladoAtePeriodoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Ausencias_FCIRow
        Inherits Global.System.Data.DataRow
        
        Private tableAusencias_FCI As Ausencias_FCIDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAusencias_FCI = CType(Me.Table,Ausencias_FCIDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.CNPJCPFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitente' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.CNPJCPFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.SerieColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
