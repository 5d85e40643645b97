Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CIAP_ApropriacaoDataTable
        Inherits Global.System.Data.TypedTableBase(Of CIAP_ApropriacaoRow)
        
        Private columnCOL01 As Global.System.Data.DataColumn
        
        Private columnCOL02 As Global.System.Data.DataColumn

        Private columnCOL03 As Global.System.Data.DataColumn

        Private columnCOL04 As Global.System.Data.DataColumn

        Private columnCOL05 As Global.System.Data.DataColumn

        Private columnCOL06 As Global.System.Data.DataColumn

        Private columnCOL07 As Global.System.Data.DataColumn

        Private columnCOL08 As Global.System.Data.DataColumn

        Private columnCOL09 As Global.System.Data.DataColumn

        Private columnCOL10 As Global.System.Data.DataColumn

        Private columnCOL11 As Global.System.Data.DataColumn

        Private columnCOL12 As Global.System.Data.DataColumn

        Private columnCOL13 As Global.System.Data.DataColumn

        Private columnCOL14 As Global.System.Data.DataColumn

        Private columnCOL15 As Global.System.Data.DataColumn

        Private columnCOL16 As Global.System.Data.DataColumn

        Private columnCOL17 As Global.System.Data.DataColumn

        Private columnCOL18 As Global.System.Data.DataColumn

        Private columnCOL19 As Global.System.Data.DataColumn

        Private columnCOL20 As Global.System.Data.DataColumn

        Private columnCOL21 As Global.System.Data.DataColumn

        Private columnCOL22 As Global.System.Data.DataColumn

        Private columnCOL23 As Global.System.Data.DataColumn

        Private columnCOL24 As Global.System.Data.DataColumn

        Private columnCOL25 As Global.System.Data.DataColumn

        Private columnCOL26 As Global.System.Data.DataColumn

        Private columnCOL27 As Global.System.Data.DataColumn

        Private columnCOL28 As Global.System.Data.DataColumn

        Private columnCOL29 As Global.System.Data.DataColumn

        Private columnCOL30 As Global.System.Data.DataColumn

        Private columnCOL31 As Global.System.Data.DataColumn

        Private columnCOL32 As Global.System.Data.DataColumn

        Private columnCOL33 As Global.System.Data.DataColumn

        Private columnCOL34 As Global.System.Data.DataColumn

        Private columnCOL35 As Global.System.Data.DataColumn

        Private columnCOL36 As Global.System.Data.DataColumn

        Private columnCOL37 As Global.System.Data.DataColumn

        Private columnCOL38 As Global.System.Data.DataColumn

        Private columnCOL39 As Global.System.Data.DataColumn

        Private columnCOL40 As Global.System.Data.DataColumn

        Private columnCOL41 As Global.System.Data.DataColumn

        Private columnCOL42 As Global.System.Data.DataColumn

        Private columnCOL43 As Global.System.Data.DataColumn

        Private columnCOL44 As Global.System.Data.DataColumn

        Private columnCOL45 As Global.System.Data.DataColumn

        Private columnCOL46 As Global.System.Data.DataColumn

        Private columnCOL47 As Global.System.Data.DataColumn

        Private columnCOL48 As Global.System.Data.DataColumn

        Private columnFAT01 As Global.System.Data.DataColumn

        Private columnFAT02 As Global.System.Data.DataColumn

        Private columnFAT03 As Global.System.Data.DataColumn

        Private columnFAT04 As Global.System.Data.DataColumn

        Private columnFAT05 As Global.System.Data.DataColumn

        Private columnFAT06 As Global.System.Data.DataColumn

        Private columnFAT07 As Global.System.Data.DataColumn

        Private columnFAT08 As Global.System.Data.DataColumn

        Private columnFAT09 As Global.System.Data.DataColumn

        Private columnFAT10 As Global.System.Data.DataColumn

        Private columnFAT11 As Global.System.Data.DataColumn

        Private columnFAT12 As Global.System.Data.DataColumn

        Private columnFAT13 As Global.System.Data.DataColumn

        Private columnFAT14 As Global.System.Data.DataColumn

        Private columnFAT15 As Global.System.Data.DataColumn

        Private columnFAT16 As Global.System.Data.DataColumn

        Private columnFAT17 As Global.System.Data.DataColumn

        Private columnFAT18 As Global.System.Data.DataColumn

        Private columnFAT19 As Global.System.Data.DataColumn

        Private columnFAT20 As Global.System.Data.DataColumn

        Private columnFAT21 As Global.System.Data.DataColumn

        Private columnFAT22 As Global.System.Data.DataColumn

        Private columnFAT23 As Global.System.Data.DataColumn

        Private columnFAT24 As Global.System.Data.DataColumn

        Private columnFAT25 As Global.System.Data.DataColumn

        Private columnFAT26 As Global.System.Data.DataColumn

        Private columnFAT27 As Global.System.Data.DataColumn

        Private columnFAT28 As Global.System.Data.DataColumn

        Private columnFAT29 As Global.System.Data.DataColumn

        Private columnFAT30 As Global.System.Data.DataColumn

        Private columnFAT31 As Global.System.Data.DataColumn

        Private columnFAT32 As Global.System.Data.DataColumn

        Private columnFAT33 As Global.System.Data.DataColumn

        Private columnFAT34 As Global.System.Data.DataColumn

        Private columnFAT35 As Global.System.Data.DataColumn

        Private columnFAT36 As Global.System.Data.DataColumn

        Private columnFAT37 As Global.System.Data.DataColumn

        Private columnFAT38 As Global.System.Data.DataColumn

        Private columnFAT39 As Global.System.Data.DataColumn

        Private columnFAT40 As Global.System.Data.DataColumn

        Private columnFAT41 As Global.System.Data.DataColumn

        Private columnFAT42 As Global.System.Data.DataColumn

        Private columnFAT43 As Global.System.Data.DataColumn

        Private columnFAT44 As Global.System.Data.DataColumn

        Private columnFAT45 As Global.System.Data.DataColumn

        Private columnFAT46 As Global.System.Data.DataColumn

        Private columnFAT47 As Global.System.Data.DataColumn

        Private columnFAT48 As Global.System.Data.DataColumn

        Private columnCOD_IND_BEM As Global.System.Data.DataColumn

        Private columnCOD_PART As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL35
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL36
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL37
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL38
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL39
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL40
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL41
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL42
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL43Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL43
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL44Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL44
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL45
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL46Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL46
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL47Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL47
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COL48Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL48
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT01
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT02
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT03
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT04
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT05
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT06
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT07
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT08
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT09
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT11
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT12
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT13
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT14
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT15
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT16
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT17
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT18
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT19
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT20
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT21
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT22
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT23
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT24
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT25
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT26
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT27
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT28
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT29
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT30
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT31
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT32
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT33
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT34
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT35
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT36
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT37
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT38
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT39
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT40
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT41Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT41
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT42Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT42
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT43Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT43
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT44Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT44
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT45
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT46Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT46
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT47Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT47
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAT48Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAT48
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COD_IND_BEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_IND_BEM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CIAP_ApropriacaoRow
            Get
                Return CType(Me.Rows(index), CIAP_ApropriacaoRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddCIAP_ApropriacaoRow(ByVal row As CIAP_ApropriacaoRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddCIAP_ApropriacaoRow(ByVal COL01 As Decimal, ByVal COL02 As Decimal, ByVal COL03 As Decimal, ByVal COL04 As Decimal, ByVal COL05 As Decimal, ByVal COL06 As Decimal, ByVal COL07 As Decimal, ByVal COL08 As Decimal, ByVal COL09 As Decimal, ByVal COL10 As Decimal, ByVal COL11 As Decimal, ByVal COL12 As Decimal, ByVal COL13 As Decimal, ByVal COL14 As Decimal, ByVal COL15 As Decimal, ByVal COL16 As Decimal, ByVal COL17 As Decimal, ByVal COL18 As Decimal, ByVal COL19 As Decimal, ByVal COL20 As Decimal, ByVal COL21 As Decimal, ByVal COL22 As Decimal, ByVal COL23 As Decimal, ByVal COL24 As Decimal, ByVal COL25 As Decimal, ByVal COL26 As Decimal, ByVal COL27 As Decimal, ByVal COL28 As Decimal, ByVal COL29 As Decimal, ByVal COL30 As Decimal, ByVal COL31 As Decimal, ByVal COL32 As Decimal, ByVal COL33 As Decimal, ByVal COL34 As Decimal, ByVal COL35 As Decimal, ByVal COL36 As Decimal, ByVal COL37 As Decimal, ByVal COL38 As Decimal, ByVal COL39 As Decimal, ByVal COL40 As Decimal, ByVal COL41 As Decimal, ByVal COL42 As Decimal, ByVal COL43 As Decimal, ByVal COL44 As Decimal, ByVal COL45 As Decimal, ByVal COL46 As Decimal, ByVal COL47 As Decimal, ByVal COL48 As Decimal, ByVal FAT01 As Decimal, ByVal FAT02 As Decimal, ByVal FAT03 As Decimal, ByVal FAT04 As Decimal, ByVal FAT05 As Decimal, ByVal FAT06 As Decimal, ByVal FAT07 As Decimal, ByVal FAT08 As Decimal, ByVal FAT09 As Decimal, ByVal FAT10 As Decimal, ByVal FAT11 As Decimal, ByVal FAT12 As Decimal, ByVal FAT13 As Decimal, ByVal FAT14 As Decimal, ByVal FAT15 As Decimal, ByVal FAT16 As Decimal, ByVal FAT17 As Decimal, ByVal FAT18 As Decimal, ByVal FAT19 As Decimal, ByVal FAT20 As Decimal, ByVal FAT21 As Decimal, ByVal FAT22 As Decimal, ByVal FAT23 As Decimal, ByVal FAT24 As Decimal, ByVal FAT25 As Decimal, ByVal FAT26 As Decimal, ByVal FAT27 As Decimal, ByVal FAT28 As Decimal, ByVal FAT29 As Decimal, ByVal FAT30 As Decimal, ByVal FAT31 As Decimal, ByVal FAT32 As Decimal, ByVal FAT33 As Decimal, ByVal FAT34 As Decimal, ByVal FAT35 As Decimal, ByVal FAT36 As Decimal, ByVal FAT37 As Decimal, ByVal FAT38 As Decimal, ByVal FAT39 As Decimal, ByVal FAT40 As Decimal, ByVal FAT41 As Decimal, ByVal FAT42 As Decimal, ByVal FAT43 As Decimal, ByVal FAT44 As Decimal, ByVal FAT45 As Decimal, ByVal FAT46 As Decimal, ByVal FAT47 As Decimal, ByVal FAT48 As Decimal, ByVal COD_IND_BEM As String, ByVal COD_PART As String) As CIAP_ApropriacaoRow
            Dim rowCIAP_ApropriacaoRow As CIAP_ApropriacaoRow = CType(Me.NewRow, CIAP_ApropriacaoRow)
            Dim columnValuesArray() As Object = New Object() {COL01, COL02, COL03, COL04, COL05, COL06, COL07, COL08, COL09, COL10, COL11, COL12, COL13, COL14, COL15, COL16, COL17, COL18, COL19, COL20, COL21, COL22, COL23, COL24, COL25, COL26, COL27, COL28, COL29, COL30, COL31, COL32, COL33, COL34, COL35, COL36, COL37, COL38, COL39, COL40, COL41, COL42, COL43, COL44, COL45, COL46, COL47, COL48, FAT01, FAT02, FAT03, FAT04, FAT05, FAT06, FAT07, FAT08, FAT09, FAT10, FAT11, FAT12, FAT13, FAT14, FAT15, FAT16, FAT17, FAT18, FAT19, FAT20, FAT21, FAT22, FAT23, FAT24, FAT25, FAT26, FAT27, FAT28, FAT29, FAT30, FAT31, FAT32, FAT33, FAT34, FAT35, FAT36, FAT37, FAT38, FAT39, FAT40, FAT41, FAT42, FAT43, FAT44, FAT45, FAT46, FAT47, FAT48, COD_IND_BEM, COD_PART}
            rowCIAP_ApropriacaoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCIAP_ApropriacaoRow)
            Return rowCIAP_ApropriacaoRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CIAP_ApropriacaoDataTable = CType(MyBase.Clone, CIAP_ApropriacaoDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CIAP_ApropriacaoDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnCOL01 = MyBase.Columns("COL01")
            Me.columnCOL02 = MyBase.Columns("COL02")
            Me.columnCOL03 = MyBase.Columns("COL03")
            Me.columnCOL04 = MyBase.Columns("COL04")
            Me.columnCOL05 = MyBase.Columns("COL05")
            Me.columnCOL06 = MyBase.Columns("COL06")
            Me.columnCOL07 = MyBase.Columns("COL07")
            Me.columnCOL08 = MyBase.Columns("COL08")
            Me.columnCOL09 = MyBase.Columns("COL09")
            Me.columnCOL10 = MyBase.Columns("COL10")
            Me.columnCOL11 = MyBase.Columns("COL11")
            Me.columnCOL12 = MyBase.Columns("COL12")
            Me.columnCOL13 = MyBase.Columns("COL13")
            Me.columnCOL14 = MyBase.Columns("COL14")
            Me.columnCOL15 = MyBase.Columns("COL15")
            Me.columnCOL16 = MyBase.Columns("COL16")
            Me.columnCOL17 = MyBase.Columns("COL17")
            Me.columnCOL18 = MyBase.Columns("COL18")
            Me.columnCOL19 = MyBase.Columns("COL19")
            Me.columnCOL20 = MyBase.Columns("COL20")
            Me.columnCOL21 = MyBase.Columns("COL21")
            Me.columnCOL22 = MyBase.Columns("COL22")
            Me.columnCOL23 = MyBase.Columns("COL23")
            Me.columnCOL24 = MyBase.Columns("COL24")
            Me.columnCOL25 = MyBase.Columns("COL25")
            Me.columnCOL26 = MyBase.Columns("COL26")
            Me.columnCOL27 = MyBase.Columns("COL27")
            Me.columnCOL28 = MyBase.Columns("COL28")
            Me.columnCOL29 = MyBase.Columns("COL29")
            Me.columnCOL30 = MyBase.Columns("COL30")
            Me.columnCOL31 = MyBase.Columns("COL31")
            Me.columnCOL32 = MyBase.Columns("COL32")
            Me.columnCOL33 = MyBase.Columns("COL33")
            Me.columnCOL34 = MyBase.Columns("COL34")
            Me.columnCOL35 = MyBase.Columns("COL35")
            Me.columnCOL36 = MyBase.Columns("COL36")
            Me.columnCOL37 = MyBase.Columns("COL37")
            Me.columnCOL38 = MyBase.Columns("COL38")
            Me.columnCOL39 = MyBase.Columns("COL39")
            Me.columnCOL40 = MyBase.Columns("COL40")
            Me.columnCOL41 = MyBase.Columns("COL41")
            Me.columnCOL42 = MyBase.Columns("COL42")
            Me.columnCOL43 = MyBase.Columns("COL43")
            Me.columnCOL44 = MyBase.Columns("COL44")
            Me.columnCOL45 = MyBase.Columns("COL45")
            Me.columnCOL46 = MyBase.Columns("COL46")
            Me.columnCOL47 = MyBase.Columns("COL47")
            Me.columnCOL48 = MyBase.Columns("COL48")
            Me.columnFAT01 = MyBase.Columns("FAT01")
            Me.columnFAT02 = MyBase.Columns("FAT02")
            Me.columnFAT03 = MyBase.Columns("FAT03")
            Me.columnFAT04 = MyBase.Columns("FAT04")
            Me.columnFAT05 = MyBase.Columns("FAT05")
            Me.columnFAT06 = MyBase.Columns("FAT06")
            Me.columnFAT07 = MyBase.Columns("FAT07")
            Me.columnFAT08 = MyBase.Columns("FAT08")
            Me.columnFAT09 = MyBase.Columns("FAT09")
            Me.columnFAT10 = MyBase.Columns("FAT10")
            Me.columnFAT11 = MyBase.Columns("FAT11")
            Me.columnFAT12 = MyBase.Columns("FAT12")
            Me.columnFAT13 = MyBase.Columns("FAT13")
            Me.columnFAT14 = MyBase.Columns("FAT14")
            Me.columnFAT15 = MyBase.Columns("FAT15")
            Me.columnFAT16 = MyBase.Columns("FAT16")
            Me.columnFAT17 = MyBase.Columns("FAT17")
            Me.columnFAT18 = MyBase.Columns("FAT18")
            Me.columnFAT19 = MyBase.Columns("FAT19")
            Me.columnFAT20 = MyBase.Columns("FAT20")
            Me.columnFAT21 = MyBase.Columns("FAT21")
            Me.columnFAT22 = MyBase.Columns("FAT22")
            Me.columnFAT23 = MyBase.Columns("FAT23")
            Me.columnFAT24 = MyBase.Columns("FAT24")
            Me.columnFAT25 = MyBase.Columns("FAT25")
            Me.columnFAT26 = MyBase.Columns("FAT26")
            Me.columnFAT27 = MyBase.Columns("FAT27")
            Me.columnFAT28 = MyBase.Columns("FAT28")
            Me.columnFAT29 = MyBase.Columns("FAT29")
            Me.columnFAT30 = MyBase.Columns("FAT30")
            Me.columnFAT31 = MyBase.Columns("FAT31")
            Me.columnFAT32 = MyBase.Columns("FAT32")
            Me.columnFAT33 = MyBase.Columns("FAT33")
            Me.columnFAT34 = MyBase.Columns("FAT34")
            Me.columnFAT35 = MyBase.Columns("FAT35")
            Me.columnFAT36 = MyBase.Columns("FAT36")
            Me.columnFAT37 = MyBase.Columns("FAT37")
            Me.columnFAT38 = MyBase.Columns("FAT38")
            Me.columnFAT39 = MyBase.Columns("FAT39")
            Me.columnFAT40 = MyBase.Columns("FAT40")
            Me.columnFAT41 = MyBase.Columns("FAT41")
            Me.columnFAT42 = MyBase.Columns("FAT42")
            Me.columnFAT43 = MyBase.Columns("FAT43")
            Me.columnFAT44 = MyBase.Columns("FAT44")
            Me.columnFAT45 = MyBase.Columns("FAT45")
            Me.columnFAT46 = MyBase.Columns("FAT46")
            Me.columnFAT47 = MyBase.Columns("FAT47")
            Me.columnFAT48 = MyBase.Columns("FAT48")
            Me.columnCOD_IND_BEM = MyBase.Columns("COD_IND_BEM")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
        End Sub

    End Class

End Class
