' Adds strongly typed row classes to a typed DataSet, so callers read and write named String
' columns instead of indexing a DataRow by column. Each row is built only by its own table through
' a DataRowBuilder, and its constructor caches that table cast to the matching typed table class.
' Every accessor then reaches its cell through the column objects of that cached table. Getters
' cast the stored value to String and turn the InvalidCastException that a DBNull cell raises into
' a StrongTypingException, so a column that may be empty must be tested with its IsXNull function
' before it is read. SetXNull writes DBNull, which is the state IsXNull detects.
Option Strict Off
Option Explicit On


Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Row type for the CONTABILISTA table. Every String property in it has a matching IsXNull
    ''' function and SetXNull procedure, and all of them read or write the same cell through the
    ''' cached table's column object.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CONTABILISTARow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table this row belongs to, assigned once in the constructor. Every property and
        ''' null helper below reads its column objects through this field, so it must be set before
        ''' any of them runs.
        ''' </summary>
        Private tableCONTABILISTA As CONTABILISTADataTable
        
        ''' <summary>
        ''' Friend so code outside the assembly cannot build a row by itself; rows come from the
        ''' table's own row-creation path, which supplies the DataRowBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor attaches the row to its table, and only after that does
            ' Me.Table return a value to cast on the next line.
            MyBase.New(rb)
            ' Caches the owning table as CONTABILISTADataTable so the accessors don't cast on
            ' every call; if the row belongs to a table of some other class, this cast throws
            ' InvalidCastException and no row is created.
            Me.tableCONTABILISTA = CType(Me.Table,CONTABILISTADataTable)
        End Sub
        
        ''' <summary>
        ''' Has no DBNull test of its own: a freshly added row whose RAZAOSOCIAL was never assigned
        ''' holds the column default, normally DBNull, so reading it throws StrongTypingException
        ''' unless IsRAZAOSOCIALNull is checked first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RAZAOSOCIAL() As String
            Get
                Try 
                    ' The indexer reads the Current version of the cell. On a deleted row it
                    ' throws before the cast, and that exception is not an InvalidCastException,
                    ' so it passes through this Catch unchanged.
                    Return CType(Me(Me.tableCONTABILISTA.RAZAOSOCIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The original cast failure is kept as InnerException, and the message names
                    ' both the column and the table so a log identifies the empty cell.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RAZAOSOCIAL' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writes through the DataRow indexer, which raises the table's ColumnChanging and
                ' ColumnChanged events and applies the column's own constraints; inside BeginEdit
                ' the value stays in the proposed version until EndEdit.
                Me(Me.tableCONTABILISTA.RAZAOSOCIALColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read-and-wrap pattern as RAZAOSOCIAL; only the column object taken from the cached
        ''' table changes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENDERECO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.ENDERECOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENDERECO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.ENDERECOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUMERO() As String
            Get
                Try 
                    ' The value comes back as text, so leading zeros and non-digit characters
                    ' survive; any numeric use must parse it.
                    Return CType(Me(Me.tableCONTABILISTA.NUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUMERO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                ' Under Option Strict Off the assigned value is already a String, so no implicit
                ' conversion happens between the property and the indexer.
                Me(Me.tableCONTABILISTA.NUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BAIRRO() As String
            Get
                Try 
                    ' Returns exactly the stored text; an empty string is a valid value and is not
                    ' reported as null by IsBAIRRONull.
                    Return CType(Me(Me.tableCONTABILISTA.BAIRROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BAIRRO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.BAIRROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CIDADE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CIDADEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CIDADE' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CIDADEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF() As String
            Get
                Try 
                    ' Stored and returned as text without trimming or case change, so whatever the
                    ' setter wrote is read back unchanged.
                    Return CType(Me(Me.tableCONTABILISTA.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CEP() As String
            Get
                Try 
                    ' Being text, a value such as "01000000" keeps its leading zero, which a
                    ' numeric column type would drop.
                    Return CType(Me(Me.tableCONTABILISTA.CEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CEP' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJ() As String
            Get
                Try 
                    ' Reading returns the text as stored; any formatting or check of its digits
                    ' has to happen in the calling code.
                    Return CType(Me(Me.tableCONTABILISTA.CNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJ' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter does not validate format or length itself; any MaxLength or
                ' uniqueness rule on this column is applied by the DataRow when the value is
                ' written.
                Me(Me.tableCONTABILISTA.CNPJColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of the CONTATO_ prefixed properties; they follow the same getter, setter and
        ''' null-helper pattern as the columns above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_NOME' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CRC() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CRCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CRC' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CRCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CPF() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CPFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CPF' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CPFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_ENDERECO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The message literal is split with & _ only for line length; the joined text
                    ' has the same form as the other getters.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_ENDERECO' in table 'CONTABILISTA' is DBNull"& _ 
                            ".",e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_NUMERO() As String
            Get
                Try 
                    ' A DBNull in CONTATO_NUMERO is reported separately from one in NUMERO,
                    ' because each property carries its own column and message.
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_NUMEROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_NUMERO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_NUMEROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_BAIRRO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_BAIRROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_BAIRRO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_BAIRROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CIDADE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CIDADEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CIDADE' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CIDADEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_UF' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_CEP() As String
            Get
                Try 
                    ' Read and write behave like CEP, but against the CONTATO_CEP column, so the
                    ' two values are stored and tested independently.
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_CEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_CEP' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_CEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_COMPLEMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Concatenated message literal again; at run time it is one string naming
                    ' CONTATO_COMPLEMENTO and CONTABILISTA.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_COMPLEMENTO' in table 'CONTABILISTA' is DBNu"& _ 
                            "ll.",e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CONTATO_EMAIL() As String
            Get
                Try 
                    ' Same pattern; whatever text the setter stored is returned unchanged.
                    Return CType(Me(Me.tableCONTABILISTA.CONTATO_EMAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CONTATO_EMAIL' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.CONTATO_EMAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPLEMENTO() As String
            Get
                Try 
                    ' Last property of this row; like the others it throws StrongTypingException
                    ' on DBNull and returns Nothing only if the cell holds a null reference.
                    Return CType(Me(Me.tableCONTABILISTA.COMPLEMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPLEMENTO' in table 'CONTABILISTA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCONTABILISTA.COMPLEMENTOColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull checks the cell for DBNull, so it returns False for an empty string; call
        ''' it before the RAZAOSOCIAL getter to avoid the StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRAZAOSOCIALNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.RAZAOSOCIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRAZAOSOCIALNull()
            ' Convert.DBNull is the same object as DBNull.Value. After this call IsRAZAOSOCIALNull
            ' returns True and the getter throws until a string is written again; if the column
            ' disallows DBNull, the DataRow throws here instead.
            Me(Me.tableCONTABILISTA.RAZAOSOCIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENDERECONull() As Boolean
            ' Cheap guard for the ENDERECO getter: True means a read would throw.
            Return Me.IsNull(Me.tableCONTABILISTA.ENDERECOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENDERECONull()
            ' Clears the cell rather than writing an empty string, so IsENDERECONull afterwards
            ' returns True.
            Me(Me.tableCONTABILISTA.ENDERECOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUMERONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.NUMEROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUMERONull()
            Me(Me.tableCONTABILISTA.NUMEROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBAIRRONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.BAIRROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBAIRRONull()
            Me(Me.tableCONTABILISTA.BAIRROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCIDADENull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CIDADEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCIDADENull()
            Me(Me.tableCONTABILISTA.CIDADEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableCONTABILISTA.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCEPNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCEPNull()
            Me(Me.tableCONTABILISTA.CEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks only for DBNull; a CNPJ cell that holds an empty or malformed string still counts
        ''' as present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CNPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJNull()
            ' Writing DBNull goes through the same indexer as the setter, so the same change
            ' events fire and the same constraint checks run.
            Me(Me.tableCONTABILISTA.CNPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_NOMENull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_NOMENull()
            Me(Me.tableCONTABILISTA.CONTATO_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CRCNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CRCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CRCNull()
            Me(Me.tableCONTABILISTA.CONTATO_CRCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CPFNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CPFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CPFNull()
            Me(Me.tableCONTABILISTA.CONTATO_CPFColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pair for CONTATO_ENDERECO; it is independent of IsENDERECONull, because the two
        ''' properties read different columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_ENDERECONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_ENDERECONull()
            Me(Me.tableCONTABILISTA.CONTATO_ENDERECOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_NUMERONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_NUMEROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_NUMERONull()
            Me(Me.tableCONTABILISTA.CONTATO_NUMEROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_BAIRRONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_BAIRROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_BAIRRONull()
            Me(Me.tableCONTABILISTA.CONTATO_BAIRROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CIDADENull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CIDADEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CIDADENull()
            Me(Me.tableCONTABILISTA.CONTATO_CIDADEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_UFNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_UFNull()
            Me(Me.tableCONTABILISTA.CONTATO_UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Use with CONTATO_CEP; the result reflects only that column, not CEP.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_CEPNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_CEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_CEPNull()
            Me(Me.tableCONTABILISTA.CONTATO_CEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_COMPLEMENTONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_COMPLEMENTONull()
            Me(Me.tableCONTABILISTA.CONTATO_COMPLEMENTOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCONTATO_EMAILNull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.CONTATO_EMAILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCONTATO_EMAILNull()
            Me(Me.tableCONTABILISTA.CONTATO_EMAILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMPLEMENTONull() As Boolean
            Return Me.IsNull(Me.tableCONTABILISTA.COMPLEMENTOColumn)
        End Function
        
        ''' <summary>
        ''' Last null helper of this row; SetCOMPLEMENTONull followed by IsCOMPLEMENTONull returns
        ''' True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMPLEMENTONull()
            Me(Me.tableCONTABILISTA.COMPLEMENTOColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ERROSRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Row type for the ERROS table, created only by its table through the DataRowBuilder in
        ''' the same way as CONTABILISTARow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as ERROSDataTable for the accessors below; a table of any
            ' other class makes this cast throw.
            Me.tableERROS = CType(Me.Table,ERROSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIPO_DOCUMENTO() As String
            Get
                Try 
                    ' On a DBNull cell the cast throws InvalidCastException, which is rewrapped
                    ' below, so callers reading optional ERROS fields need a DBNull test first.
                    Return CType(Me(Me.tableERROS.TIPO_DOCUMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIPO_DOCUMENTO' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableERROS.TIPO_DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOCUMENTO() As String
            Get
                Try 
                    Return CType(Me(Me.tableERROS.DOCUMENTOColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Message names column DOCUMENTO and table ERROS, and the original cast
                    ' exception stays attached as InnerException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOCUMENTO' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableERROS.DOCUMENTOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIPO_ERRO() As String
            Get
                Try 
                    ' Returned as text; these getters do not compare it against any fixed set of
                    ' values.
                    Return CType(Me(Me.tableERROS.TIPO_ERROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIPO_ERRO' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableERROS.TIPO_ERROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRICAO_ERRO() As String
            Get
                Try 
                    ' The text comes back unchanged, with any length or line breaks it was stored
                    ' with.
                    Return CType(Me(Me.tableERROS.DESCRICAO_ERROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRICAO_ERRO' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableERROS.DESCRICAO_ERROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPETENCIA() As String
            Get
                Try 
                    ' Held as a String, so any date or period meaning has to be parsed by the
                    ' caller; this getter only casts.
                    Return CType(Me(Me.tableERROS.COMPETENCIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPETENCIA' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                ' The write runs through the DataRow indexer, with the same events and constraint
                ' checks as the other setters.
                Me(Me.tableERROS.COMPETENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PARTICIPANTE() As String
            Get
                Try 
                    ' Same cast-and-wrap getter; a DBNull PARTICIPANTE throws
                    ' StrongTypingException rather than returning Nothing.
                    Return CType(Me(Me.tableERROS.PARTICIPANTEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PARTICIPANTE' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableERROS.PARTICIPANTEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERIE() As String
            Get
                Try 
                    ' Text value, so a leading zero in the stored string is kept on read.
                    Return CType(Me(Me.tableERROS.SERIEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERIE' in table 'ERROS' is DBNull.", e)
                End Try
            End Get
            Set
                ' Last setter of ERROSRow; like the others it performs no validation of its own
                ' before writing.
                Me(Me.tableERROS.SERIEColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ITENSRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Part of the ITENS row helpers: writes DBNull into DESCRICAO, the same state the matching
        ''' IsNull test reports.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCRICAONull()
            Me(Me.tableITENS.DESCRICAOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNROCAMPONull() As Boolean
            ' DataRow.IsNull works for any column type, so this test holds whatever type NROCAMPO
            ' is declared with in its table.
            Return Me.IsNull(Me.tableITENS.NROCAMPOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNROCAMPONull()
            ' Writing DBNull fails if the NROCAMPO column disallows nulls; otherwise
            ' IsNROCAMPONull returns True afterwards.
            Me(Me.tableITENS.NROCAMPOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALORNull() As Boolean
            ' True only for DBNull; a stored zero or empty value counts as present.
            Return Me.IsNull(Me.tableITENS.VALORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALORNull()
            ' Clears VALOR through the indexer, so the table's column-change events fire just as
            ' they do for an ordinary write.
            Me(Me.tableITENS.VALORColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
