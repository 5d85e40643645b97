Partial Public Class Relatorio
    Inherits DataSet
    
    Partial Public Class CIAP_ApropriacaoRow
        Inherits DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT31Null()
            Me(Me.tableCIAP_Apropriacao.FAT31Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT32Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT32Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT32Null()
            Me(Me.tableCIAP_Apropriacao.FAT32Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT33Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT33Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT33Null()
            Me(Me.tableCIAP_Apropriacao.FAT33Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT34Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT34Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT34Null()
            Me(Me.tableCIAP_Apropriacao.FAT34Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT35Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT35Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT35Null()
            Me(Me.tableCIAP_Apropriacao.FAT35Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT36Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT36Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT36Null()
            Me(Me.tableCIAP_Apropriacao.FAT36Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT37Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT37Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT37Null()
            Me(Me.tableCIAP_Apropriacao.FAT37Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT38Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT38Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT38Null()
            Me(Me.tableCIAP_Apropriacao.FAT38Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT39Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT39Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT39Null()
            Me(Me.tableCIAP_Apropriacao.FAT39Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT40Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT40Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT40Null()
            Me(Me.tableCIAP_Apropriacao.FAT40Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT41Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT41Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT41Null()
            Me(Me.tableCIAP_Apropriacao.FAT41Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT42Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT42Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT42Null()
            Me(Me.tableCIAP_Apropriacao.FAT42Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT43Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT43Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT43Null()
            Me(Me.tableCIAP_Apropriacao.FAT43Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT44Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT44Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT44Null()
            Me(Me.tableCIAP_Apropriacao.FAT44Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT45Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT45Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT45Null()
            Me(Me.tableCIAP_Apropriacao.FAT45Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT46Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT46Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT46Null()
            Me(Me.tableCIAP_Apropriacao.FAT46Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT47Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT47Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT47Null()
            Me(Me.tableCIAP_Apropriacao.FAT47Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAT48Null() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.FAT48Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAT48Null()
            Me(Me.tableCIAP_Apropriacao.FAT48Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_IND_BEMNull() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COD_IND_BEMColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_IND_BEMNull()
            Me(Me.tableCIAP_Apropriacao.COD_IND_BEMColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableCIAP_Apropriacao.COD_PARTColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableCIAP_Apropriacao.COD_PARTColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CIAPRow
        Inherits DataRow
        
        Private tableCIAP As CIAPDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableCIAP = CType(Me.Table,CIAPDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contribuinte() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.ContribuinteColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'Contribuinte' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.ContribuinteColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.IEColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'IE' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.IEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_IND_BEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.COD_IND_BEMColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'COD_IND_BEM' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.COD_IND_BEMColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCR_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.DESCR_ITEMColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'DESCR_ITEM' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.DESCR_ITEMColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.COD_PARTColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'COD_PART' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.COD_PARTColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Entr_NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.Entr_NUM_DOCColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'Entr_NUM_DOC' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.Entr_NUM_DOCColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NroLRE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.NroLREColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'NroLRE' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.NroLREColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FolhaLRE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.FolhaLREColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'FolhaLRE' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.FolhaLREColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_E() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.DT_EColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'DT_E' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.DT_EColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.C170_VL_ICMSColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'C170_VL_ICMS' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.C170_VL_ICMSColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sai_NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.Sai_NUM_DOCColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'Sai_NUM_DOC' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.Sai_NUM_DOCColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modelo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.ModeloColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'Modelo' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.ModeloColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_S() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.DT_SColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'DT_S' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.DT_SColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tipo_Mov() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.Tipo_MovColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'Tipo_MOV' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.Tipo_MovColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_MOV() As String
            Get
                Try 
                    Return CType(Me(Me.tableCIAP.DT_MOVColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'DT_MOV' in table 'CIAP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP.DT_MOVColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContribuinteNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.ContribuinteColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContribuinteNull()
            Me(Me.tableCIAP.ContribuinteColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tableCIAP.IEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIENull()
            Me(Me.tableCIAP.IEColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_IND_BEMNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.COD_IND_BEMColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_IND_BEMNull()
            Me(Me.tableCIAP.COD_IND_BEMColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCR_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.DESCR_ITEMColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCR_ITEMNull()
            Me(Me.tableCIAP.DESCR_ITEMColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.COD_PARTColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableCIAP.COD_PARTColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEntr_NUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.Entr_NUM_DOCColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEntr_NUM_DOCNull()
            Me(Me.tableCIAP.Entr_NUM_DOCColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNroLRENull() As Boolean
            Return Me.IsNull(Me.tableCIAP.NroLREColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNroLRENull()
            Me(Me.tableCIAP.NroLREColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFolhaLRENull() As Boolean
            Return Me.IsNull(Me.tableCIAP.FolhaLREColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFolhaLRENull()
            Me(Me.tableCIAP.FolhaLREColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_ENull() As Boolean
            Return Me.IsNull(Me.tableCIAP.DT_EColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_ENull()
            Me(Me.tableCIAP.DT_EColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.C170_VL_ICMSColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMSNull()
            Me(Me.tableCIAP.C170_VL_ICMSColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSai_NUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.Sai_NUM_DOCColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSai_NUM_DOCNull()
            Me(Me.tableCIAP.Sai_NUM_DOCColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModeloNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.ModeloColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModeloNull()
            Me(Me.tableCIAP.ModeloColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_SNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.DT_SColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_SNull()
            Me(Me.tableCIAP.DT_SColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipo_MovNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.Tipo_MovColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipo_MovNull()
            Me(Me.tableCIAP.Tipo_MovColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_MOVNull() As Boolean
            Return Me.IsNull(Me.tableCIAP.DT_MOVColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_MOVNull()
            Me(Me.tableCIAP.DT_MOVColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class R1400Row
        Inherits DataRow
        
        Private tableR1400 As R1400DataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableR1400 = CType(Me.Table,R1400DataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.NUM_DOCColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'NUM_DOC' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.NUM_DOCColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.COD_PARTColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'COD_PART' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.COD_PARTColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MUN() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.MUNColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'MUN' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.MUNColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoMunicipio() As String
            Get
                Try 
                    Return CType(Me(Me.tableR1400.DescricaoMunicipioColumn),String)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'DescricaoMunicipio' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.DescricaoMunicipioColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Valor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.ValorColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'Valor' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.ValorColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ENTRADA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VL_ENTRADAColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'VL_ENTRADA' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VL_ENTRADAColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_DEVOLUCAO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableR1400.VL_DEVOLUCAOColumn),Decimal)
                Catch e As System.InvalidCastException
                    Throw New StrongTypingException("The value for column 'VL_DEVOLUCAO' in table 'R1400' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableR1400.VL_DEVOLUCAOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
