Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RessarcimentoFase2DataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_RessarcimentoFase2Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_C170_QTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_C170_QTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReducaoBaseICMS_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReducaoBaseICMS_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_C170_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_C170_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_E_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_E_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_ST_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_ST_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CST_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMS_ST_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS_ST_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMS_ST_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS_ST_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_DESCR_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_DESCR_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_NOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_NOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FatorConvEstoqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFatorConvEstoque
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_UNIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_UNID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_UF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_DESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_DESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_FRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_FRT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_SEGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_SEG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_OUT_DAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_OUT_DA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_IPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVA_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVA_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CST_ICMS_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CST_ICMS_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMS_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMS_ST_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS_ST_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMS_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSReducOpeIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMSReducOpeInt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVAOpeIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVAOpeInt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_ST_UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_ST_UNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMS_ST_UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS_ST_UNIT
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TSPED_RessarcimentoFase2Row
            Get
                Return CType(Me.Rows(index),TSPED_RessarcimentoFase2Row)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTSPED_RessarcimentoFase2Row(ByVal row As TSPED_RessarcimentoFase2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTSPED_RessarcimentoFase2Row( _
                    ByVal Ano As String,  _
                    ByVal Mes As String,  _
                    ByVal IND_OPER As String,  _
                    ByVal IND_EMIT As String,  _
                    ByVal COD_PART As String,  _
                    ByVal COD_MOD As String,  _
                    ByVal COD_SIT As String,  _
                    ByVal SER As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal C170_NUM_ITEM As String,  _
                    ByVal C170_COD_ITEM As String,  _
                    ByVal DT_DOC As String,  _
                    ByVal CHV_NFE As String,  _
                    ByVal C170_CFOP As String,  _
                    ByVal C170_QTD As Decimal,  _
                    ByVal C170_VL_ITEM As Decimal,  _
                    ByVal C170_ALIQ_ICMS_CADPROD As Decimal,  _
                    ByVal C170_VL_ICMS_CADPROD As Decimal,  _
                    ByVal C170_VL_ICMS_ST_CADPROD As Decimal,  _
                    ByVal Diferenca_BC As Decimal,  _
                    ByVal Diferenca_VL As Decimal,  _
                    ByVal AnoCred As String,  _
                    ByVal MesCred As String,  _
                    ByVal R_Ano As String,  _
                    ByVal R_Mes As String,  _
                    ByVal R_IND_OPER As String,  _
                    ByVal R_IND_EMIT As String,  _
                    ByVal R_COD_PART As String,  _
                    ByVal R_COD_MOD As String,  _
                    ByVal R_COD_SIT As String,  _
                    ByVal R_SER As String,  _
                    ByVal R_NUM_DOC As String,  _
                    ByVal R_C170_NUM_ITEM As String,  _
                    ByVal PKNotaSaida As String,  _
                    ByVal R_C170_QTD As Decimal,  _
                    ByVal ReducaoBaseICMS_XML As Decimal,  _
                    ByVal R_C170_COD_ITEM As String,  _
                    ByVal DT_E_S As String,  _
                    ByVal C170_VL_ICMS_XML As Decimal,  _
                    ByVal C170_VL_ICMS_ST_XML As Decimal,  _
                    ByVal CST_ICMS_CADPROD As String,  _
                    ByVal C170_VL_BC_ICMS_ST_CADPROD As Decimal,  _
                    ByVal C170_VL_BC_ICMS_CADPROD As Decimal,  _
                    ByVal C170_ALIQ_ICMS_ST_CADPROD As Decimal,  _
                    ByVal C170_DESCR_COMPL As String,  _
                    ByVal R150_PART_NOME As String,  _
                    ByVal FatorConvEstoque As Decimal,  _
                    ByVal Atividade As String,  _
                    ByVal C170_UNID As String,  _
                    ByVal R150_PART_UF As String,  _
                    ByVal C170_VL_DESC As Decimal,  _
                    ByVal C170_VL_FRT As Decimal,  _
                    ByVal C170_VL_SEG As Decimal,  _
                    ByVal C170_VL_OUT_DA As Decimal,  _
                    ByVal C170_VL_IPI As Decimal,  _
                    ByVal IVA_XML As Decimal,  _
                    ByVal C170_CST_ICMS_XML As Decimal,  _
                    ByVal C170_VL_BC_ICMS_XML As Decimal,  _
                    ByVal C170_VL_BC_ICMS_ST_XML As Decimal,  _
                    ByVal C170_ALIQ_ICMS_XML As Decimal,  _
                    ByVal ICMSReducOpeInt As Decimal,  _
                    ByVal IVAOpeInt As Decimal,  _
                    ByVal VL_ICMS_ST_UNIT As Decimal,  _
                    ByVal VL_BC_ICMS_ST_UNIT As Decimal) As TSPED_RessarcimentoFase2Row
            Dim rowTSPED_RessarcimentoFase2Row As TSPED_RessarcimentoFase2Row = CType(Me.NewRow,TSPED_RessarcimentoFase2Row)
            Dim columnValuesArray() As Object = New Object() {Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, DT_DOC, CHV_NFE, C170_CFOP, C170_QTD, C170_VL_ITEM, C170_ALIQ_ICMS_CADPROD, C170_VL_ICMS_CADPROD, C170_VL_ICMS_ST_CADPROD, Diferenca_BC, Diferenca_VL, AnoCred, MesCred, R_Ano, R_Mes, R_IND_OPER, R_IND_EMIT, R_COD_PART, R_COD_MOD, R_COD_SIT, R_SER, R_NUM_DOC, R_C170_NUM_ITEM, PKNotaSaida, R_C170_QTD, ReducaoBaseICMS_XML, R_C170_COD_ITEM, DT_E_S, C170_VL_ICMS_XML, C170_VL_ICMS_ST_XML, CST_ICMS_CADPROD, C170_VL_BC_ICMS_ST_CADPROD, C170_VL_BC_ICMS_CADPROD, C170_ALIQ_ICMS_ST_CADPROD, C170_DESCR_COMPL, R150_PART_NOME, FatorConvEstoque, Atividade, C170_UNID, R150_PART_UF, C170_VL_DESC, C170_VL_FRT, C170_VL_SEG, C170_VL_OUT_DA, C170_VL_IPI, IVA_XML, C170_CST_ICMS_XML, C170_VL_BC_ICMS_XML, C170_VL_BC_ICMS_ST_XML, C170_ALIQ_ICMS_XML, ICMSReducOpeInt, IVAOpeInt, VL_ICMS_ST_UNIT, VL_BC_ICMS_ST_UNIT}
            rowTSPED_RessarcimentoFase2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowTSPED_RessarcimentoFase2Row)
            Return rowTSPED_RessarcimentoFase2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TSPED_RessarcimentoFase2DataTable = CType(MyBase.Clone,TSPED_RessarcimentoFase2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TSPED_RessarcimentoFase2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAno = MyBase.Columns("Ano")
            Me.columnMes = MyBase.Columns("Mes")
            Me.columnIND_OPER = MyBase.Columns("IND_OPER")
            Me.columnIND_EMIT = MyBase.Columns("IND_EMIT")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnCOD_SIT = MyBase.Columns("COD_SIT")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnC170_NUM_ITEM = MyBase.Columns("C170_NUM_ITEM")
            Me.columnC170_COD_ITEM = MyBase.Columns("C170_COD_ITEM")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnCHV_NFE = MyBase.Columns("CHV_NFE")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_QTD = MyBase.Columns("C170_QTD")
            Me.columnC170_VL_ITEM = MyBase.Columns("C170_VL_ITEM")
            Me.columnC170_ALIQ_ICMS_CADPROD = MyBase.Columns("C170_ALIQ_ICMS_CADPROD")
            Me.columnC170_VL_ICMS_CADPROD = MyBase.Columns("C170_VL_ICMS_CADPROD")
            Me.columnC170_VL_ICMS_ST_CADPROD = MyBase.Columns("C170_VL_ICMS_ST_CADPROD")
            Me.columnDiferenca_BC = MyBase.Columns("Diferenca_BC")
            Me.columnDiferenca_VL = MyBase.Columns("Diferenca_VL")
            Me.columnAnoCred = MyBase.Columns("AnoCred")
            Me.columnMesCred = MyBase.Columns("MesCred")
            Me.columnR_Ano = MyBase.Columns("R_Ano")
            Me.columnR_Mes = MyBase.Columns("R_Mes")
            Me.columnR_IND_OPER = MyBase.Columns("R_IND_OPER")
            Me.columnR_IND_EMIT = MyBase.Columns("R_IND_EMIT")
            Me.columnR_COD_PART = MyBase.Columns("R_COD_PART")
            Me.columnR_COD_MOD = MyBase.Columns("R_COD_MOD")
            Me.columnR_COD_SIT = MyBase.Columns("R_COD_SIT")
            Me.columnR_SER = MyBase.Columns("R_SER")
            Me.columnR_NUM_DOC = MyBase.Columns("R_NUM_DOC")
            Me.columnR_C170_NUM_ITEM = MyBase.Columns("R_C170_NUM_ITEM")
            Me.columnPKNotaSaida = MyBase.Columns("PKNotaSaida")
            Me.columnR_C170_QTD = MyBase.Columns("R_C170_QTD")
            Me.columnReducaoBaseICMS_XML = MyBase.Columns("ReducaoBaseICMS_XML")
            Me.columnR_C170_COD_ITEM = MyBase.Columns("R_C170_COD_ITEM")
            Me.columnDT_E_S = MyBase.Columns("DT_E_S")
            Me.columnC170_VL_ICMS_XML = MyBase.Columns("C170_VL_ICMS_XML")
            Me.columnC170_VL_ICMS_ST_XML = MyBase.Columns("C170_VL_ICMS_ST_XML")
            Me.columnCST_ICMS_CADPROD = MyBase.Columns("CST_ICMS_CADPROD")
            Me.columnC170_VL_BC_ICMS_ST_CADPROD = MyBase.Columns("C170_VL_BC_ICMS_ST_CADPROD")
            Me.columnC170_VL_BC_ICMS_CADPROD = MyBase.Columns("C170_VL_BC_ICMS_CADPROD")
            Me.columnC170_ALIQ_ICMS_ST_CADPROD = MyBase.Columns("C170_ALIQ_ICMS_ST_CADPROD")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnFatorConvEstoque = MyBase.Columns("FatorConvEstoque")
            Me.columnAtividade = MyBase.Columns("Atividade")
            Me.columnC170_UNID = MyBase.Columns("C170_UNID")
            Me.columnR150_PART_UF = MyBase.Columns("R150_PART_UF")
            Me.columnC170_VL_DESC = MyBase.Columns("C170_VL_DESC")
            Me.columnC170_VL_FRT = MyBase.Columns("C170_VL_FRT")
            Me.columnC170_VL_SEG = MyBase.Columns("C170_VL_SEG")
            Me.columnC170_VL_OUT_DA = MyBase.Columns("C170_VL_OUT_DA")
            Me.columnC170_VL_IPI = MyBase.Columns("C170_VL_IPI")
            Me.columnIVA_XML = MyBase.Columns("IVA_XML")
            Me.columnC170_CST_ICMS_XML = MyBase.Columns("C170_CST_ICMS_XML")
            Me.columnC170_VL_BC_ICMS_XML = MyBase.Columns("C170_VL_BC_ICMS_XML")
            Me.columnC170_VL_BC_ICMS_ST_XML = MyBase.Columns("C170_VL_BC_ICMS_ST_XML")
            Me.columnC170_ALIQ_ICMS_XML = MyBase.Columns("C170_ALIQ_ICMS_XML")
            Me.columnICMSReducOpeInt = MyBase.Columns("ICMSReducOpeInt")
            Me.columnIVAOpeInt = MyBase.Columns("IVAOpeInt")
            Me.columnVL_ICMS_ST_UNIT = MyBase.Columns("VL_ICMS_ST_UNIT")
            Me.columnVL_BC_ICMS_ST_UNIT = MyBase.Columns("VL_BC_ICMS_ST_UNIT")
        End Sub
        
    End Class
    
End Class
