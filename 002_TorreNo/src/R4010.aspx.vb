' Windows Forms form that holds connection strings, login and mailbox values exposed as public
' fields, plus a set of string flags that each start as "I", with constructor setup and disposal
' that releases the designer's components before the base form.
Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created with each form instance, so every R4010 gets its own helper object.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes()

    ''' <summary>
    ''' Public and initialized to empty strings, so code holding the form can set them after
    ''' construction.
    ''' </summary>
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""

    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""


    ''' <summary>
    ''' Each flag is per form instance and begins as "I".
    ''' </summary>
    Dim AcaoIdePgto As String = "I"
    Dim AcaoInfoPgto As String = "I"
    Dim AcaoInfoProcRet As String = "I"
    Dim AcaoIdeDep As String = "I"
    Dim AcaoDetDed As String = "I"
    Dim AcaoBenefPen_DetDed As String = "I"
    Dim AcaoRendIsento As String = "I"
    Dim AcaoDedSusp As String = "I"
    Dim AcaoBenefPen_DedSusp As String = "I"
    Dim AcaoInfoProcJud As String = "I"
    Dim AcaoIdeAdv_InfoProcJud As String = "I"
    Dim AcaoInfoRRA As String = "I"
    Dim AcaoIdeAdv_InfoRRA As String = "I"
    Dim AcaoInfoPgtoExt As String = "I"
    Dim AcaoIdeOpSaude As String = "I"
    Dim AcaoInfoReemb As String = "I"
    Dim AcaoInfoDependPl As String = "I"
    Dim AcaoInfoReembDep As String = "I"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The guard skips disposal when components is Nothing, avoiding a null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
