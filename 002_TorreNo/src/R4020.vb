' Windows Forms form exposing public connection-string, inbox and login fields, defaulting to
' empty strings, plus private action flags for payment, withholding and judicial-process sections,
' each starting at "I".
Partial Public Class R4020
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Initialising to "" means reads before any assignment give an empty string rather than
    ''' Nothing.
    ''' </summary>
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""
    Public MySettingsCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Dim AcaoIdePgto As String = "I"
    Dim AcaoInfoPgto As String = "I"
    Dim AcaoRetencoes As String = "I"
    Dim AcaoInfoProcRet As String = "I"
    Dim AcaoInfoProcJud As String = "I"
    Dim AcaoIdeAdv_InfoProcJud As String = "I"
    Dim AcaoInfoPgtoExt As String = "I"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Dispose still runs if disposing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
