Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NFEEventosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SER() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DT_DOCColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.R150_PART_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_UF' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.R150_PART_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_DOC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.VL_DOCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_DOC' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.VL_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraEvento() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DataHoraEventoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraEvento' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DataHoraEventoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoEvento() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DescricaoEventoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoEvento' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DescricaoEventoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraConsultaEventoRobo() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DataHoraConsultaEventoRoboColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraConsultaEventoRobo' in table 'NFEEventos' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DataHoraConsultaEventoRoboColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsuarioDaManifestacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.UsuarioDaManifestacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UsuarioDaManifestacao' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.UsuarioDaManifestacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiasDoEventoPosEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DiasDoEventoPosEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiasDoEventoPosEmissao' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DiasDoEventoPosEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.CNPJCPFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitente' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.CNPJCPFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocialEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.RazaoSocialEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocialEmitente' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.RazaoSocialEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.UFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UFEmitente' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.UFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Justificativa() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.JustificativaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Justificativa' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.JustificativaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Validada() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.ValidadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Validada' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.ValidadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataHoraApuracao() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DataHoraApuracaoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataHoraApuracao' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DataHoraApuracaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEntradaMercadoria() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEEventos.DataEntradaMercadoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEntradaMercadoria' in table 'NFEEventos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEEventos.DataEntradaMercadoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERNull()
            Me(Me.tableNFEEventos.SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableNFEEventos.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableNFEEventos.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableNFEEventos.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableNFEEventos.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_UFNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.R150_PART_UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_UFNull()
            Me(Me.tableNFEEventos.R150_PART_UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_DOCNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.VL_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_DOCNull()
            Me(Me.tableNFEEventos.VL_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraEventoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DataHoraEventoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraEventoNull()
            Me(Me.tableNFEEventos.DataHoraEventoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoEventoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DescricaoEventoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoEventoNull()
            Me(Me.tableNFEEventos.DescricaoEventoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraConsultaEventoRoboNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DataHoraConsultaEventoRoboColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraConsultaEventoRoboNull()
            Me(Me.tableNFEEventos.DataHoraConsultaEventoRoboColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsuarioDaManifestacaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.UsuarioDaManifestacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsuarioDaManifestacaoNull()
            Me(Me.tableNFEEventos.UsuarioDaManifestacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiasDoEventoPosEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DiasDoEventoPosEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiasDoEventoPosEmissaoNull()
            Me(Me.tableNFEEventos.DiasDoEventoPosEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableNFEEventos.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.RazaoSocialEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialEmitenteNull()
            Me(Me.tableNFEEventos.RazaoSocialEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.UFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFEmitenteNull()
            Me(Me.tableNFEEventos.UFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_SITNull()
            Me(Me.tableNFEEventos.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJustificativaNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.JustificativaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJustificativaNull()
            Me(Me.tableNFEEventos.JustificativaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValidadaNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.ValidadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValidadaNull()
            Me(Me.tableNFEEventos.ValidadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraApuracaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DataHoraApuracaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraApuracaoNull()
            Me(Me.tableNFEEventos.DataHoraApuracaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEntradaMercadoriaNull() As Boolean
            Return Me.IsNull(Me.tableNFEEventos.DataEntradaMercadoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEntradaMercadoriaNull()
            Me(Me.tableNFEEventos.DataEntradaMercadoriaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Conferencia_ST_IPIRow
        Inherits Global.System.Data.DataRow
        
        Private tableConferencia_ST_IPI As Conferencia_ST_IPIDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConferencia_ST_IPI = CType(Me.Table,Conferencia_ST_IPIDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_OPR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.VL_OPRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_OPR' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.VL_OPRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS_ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.VL_BC_ICMS_STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS_ST' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.VL_BC_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.VL_ICMS_STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_ST' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.VL_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RAZAOSOCIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.RAZAOSOCIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RAZAOSOCIAL' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.RAZAOSOCIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENDERECO() As String
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.ENDERECOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENDERECO' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.ENDERECOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUMERO() As String
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.NUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUMERO' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.NUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BAIRRO() As String
            Get
                Try 
                    Return CType(Me(Me.tableConferencia_ST_IPI.BAIRROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BAIRRO' in table 'Conferencia_ST_IPI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConferencia_ST_IPI.BAIRROColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
