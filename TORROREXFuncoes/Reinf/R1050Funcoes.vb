''' <summary>
''' EFD-REINF R-1050 (tabela de entidades ligadas): one linked entity per event, kept in table
''' R1050REINF.
''' </summary>
Public Class R1050Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""

    ''' <summary>I = inclusão, A = alteração, E = exclusão.</summary>
    Public IND As String = "I"
    ''' <summary>Validity as "MM/yyyy".</summary>
    Public iniValid As String = ""
    Public fimValid As String = ""
    Public iniValidNova As String = ""
    Public fimValidNova As String = ""

    ''' <summary>1 = fundo de investimento, 2 = fundo imobiliário, 3 = FIP, 4 = SCP.</summary>
    Public tpEntLig As String = ""
    Public cnpjLig As String = ""

    Public XMLEvt As String = ""
    Public MensagemErro As String = ""

    Private Const Tabela As String = "R1050REINF"

    Public Function ValidaConteudo() As Boolean
        Dim Erros As New List(Of String)
        If ID.Trim = "" Then Erros.Add("ID do evento não informado.")
        If iniValid.Trim = "" Then Erros.Add("Início da validade não informado.")
        If tpEntLig.Trim = "" Then Erros.Add("Tipo da entidade ligada não informado.")
        If Not ReinfComum.CNPJValido(cnpjLig) Then Erros.Add("CNPJ da entidade ligada inválido.")
        If IND = "A" AndAlso iniValidNova.Trim = "" Then Erros.Add("Início da nova validade não informado.")
        MensagemErro = String.Join(vbCrLf, Erros)
        Return Erros.Count = 0
    End Function

    ''' <summary>Builds the evtTabLig event into XMLEvt and writes it under PathXML.</summary>
    Public Sub GeraR1050XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evt1050TabLig")

        Dim ideEntLig As New XElement(ns + "ideEntLig")
        If IND <> "E" Then ideEntLig.Add(ReinfComum.Obr(ns + "tpEntLig", tpEntLig))
        ideEntLig.Add(ReinfComum.Obr(ns + "cnpjLig", ReinfComum.SoDigitos(cnpjLig)),
                      ReinfComum.Obr(ns + "iniValid", ReinfComum.PeriodoLayout(iniValid)),
                      ReinfComum.Opc(ns + "fimValid", ReinfComum.PeriodoLayout(fimValid)))

        Dim Operacao As XElement
        If IND = "E" Then
            Operacao = New XElement(ns + "exclusao", ideEntLig)
        ElseIf IND = "A" Then
            Operacao = New XElement(ns + "alteracao", ideEntLig,
                                    New XElement(ns + "novaValidade",
                                                 ReinfComum.Obr(ns + "iniValid", ReinfComum.PeriodoLayout(iniValidNova)),
                                                 ReinfComum.Opc(ns + "fimValid", ReinfComum.PeriodoLayout(fimValidNova))))
        Else
            Operacao = New XElement(ns + "inclusao", ideEntLig)
        End If

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtTabLig", ID,
                                                                ReinfComum.IdeEventoTabela(ns, "", "", ""),
                                                                ReinfComum.IdeContri(ns, "1", CaixaEntrada),
                                                                New XElement(ns + "infoLig", Operacao))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R1050", ID)
    End Sub

    Public Sub SalvaR1050()
        ReinfComum.GravarLinha(ConnectionStringMYGASGER, Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano}, {"Mes", Mes}, {"IND", IND},
            {"iniValid", iniValid}, {"fimValid", fimValid}, {"iniValidNova", iniValidNova}, {"fimValidNova", fimValidNova},
            {"tpEntLig", tpEntLig}, {"cnpjLig", cnpjLig},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>Loads the event of this ID.</summary>
    Public Sub BuscaRegistroIDR1050()
        Dim Registro As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER, "SELECT * FROM " & Tabela & " WHERE ID = ?", ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-1050 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        CaixaEntrada = ReinfComum.Campo(Linha, "CaixaEntrada")
        Ano = ReinfComum.Campo(Linha, "Ano")
        Mes = ReinfComum.Campo(Linha, "Mes")
        IND = ReinfComum.Campo(Linha, "IND")
        iniValid = ReinfComum.Campo(Linha, "iniValid")
        fimValid = ReinfComum.Campo(Linha, "fimValid")
        iniValidNova = ReinfComum.Campo(Linha, "iniValidNova")
        fimValidNova = ReinfComum.Campo(Linha, "fimValidNova")
        tpEntLig = ReinfComum.Campo(Linha, "tpEntLig")
        cnpjLig = ReinfComum.Campo(Linha, "cnpjLig")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")
        Usuario = ReinfComum.Campo(Linha, "Usuario")
    End Sub

    ''' <summary>Lists the R-1050 events kept for the month.</summary>
    Public Sub PreencheGridRegistrosGravados(ByVal Grid As DataGridView, ByVal Ano As String, ByVal Mes As String)
        Dim Principal As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        Principal.PreencheGridRegistrosGravados("R-1050", Grid, Ano, Mes, "")
    End Sub

End Class
