''' <summary>
''' What the screen tests share: a screen made without its database, and a control or field of it
''' read by name.
''' </summary>
Friend Module TelasSemConexao

    ''' <summary>
    ''' The screens hold OleDb fields, which Mono cannot create; this runs Form's constructor and the
    ''' screen's own InitializeComponent alone, so the controls and their Handles are the program's.
    ''' </summary>
    Friend Function TelaSemConexao(Of T As Form)() As T
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(T)), T)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(T).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Return Tela
    End Function

    ''' <summary>A control (a property, for WithEvents) or else a field of the screen.</summary>
    Friend Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Dim Campos = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim Propriedade = Tela.GetType.GetProperty(Nome, Campos)
        If Propriedade IsNot Nothing Then Return CType(Propriedade.GetValue(Tela), T)
        Return CType(Tela.GetType.GetField(Nome, Campos).GetValue(Tela), T)
    End Function

End Module
