' Stand-in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer (not the real viewer):
' a UserControl that shows the report's name and the first table of its data in a grid.
Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly _titulo As New System.Windows.Forms.Label()
        Private ReadOnly _grade As New System.Windows.Forms.DataGridView()
        Private _reportSource As Object

        Public Sub New()
            MyBase.New()
            _grade.Dock = System.Windows.Forms.DockStyle.Fill
            _grade.ReadOnly = True
            _grade.AllowUserToAddRows = False
            _grade.AllowUserToDeleteRows = False
            _titulo.Dock = System.Windows.Forms.DockStyle.Top
            Me.Controls.Add(_grade)
            Me.Controls.Add(_titulo)
        End Sub

        ''' <summary>A ReportDocument, or an ICachedReport whose CreateReport gives one.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                Dim relatorio As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
                If TypeOf value Is Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Then
                    relatorio = DirectCast(value, Global.CrystalDecisions.CrystalReports.Engine.ReportDocument)
                ElseIf TypeOf value Is Global.CrystalDecisions.ReportSource.ICachedReport Then
                    relatorio = DirectCast(value, Global.CrystalDecisions.ReportSource.ICachedReport).CreateReport()
                End If
                _grade.DataSource = Nothing
                _titulo.Text = ""
                If relatorio IsNot Nothing Then
                    _titulo.Text = relatorio.Nome
                    For Each tabela As DataTable In relatorio.Tabelas
                        If tabela IsNot Nothing Then
                            _grade.DataSource = tabela
                            Exit For
                        End If
                    Next
                End If
            End Set
        End Property

        Public Property ActiveViewIndex As Integer = -1

        Public Property SelectionFormula As String = ""

        Public Property ViewTimeSelectionFormula As String = ""

        Public Property ShowRefreshButton As Boolean = True

        Public Property ShowCloseButton As Boolean = True

        Public Property ShowGroupTreeButton As Boolean = True

        Public Property DisplayGroupTree As Boolean = True

    End Class

End Namespace
