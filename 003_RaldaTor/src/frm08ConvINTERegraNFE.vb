''' <summary>
''' Shows, read-only, the table 0 of DataSet: for Origem "PREVIA" the items of the incoming notes
''' selected on frm08 as the integration would write them after the conversion rules ("DE/PARA").
''' </summary>
Public Class frm08ConvINTERegraNFE
    Inherits System.Windows.Forms.Form

    Public Origem As String = ""
    Public DataSet As DataSet

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnSair As Button

    Public Sub New()
        DataGridView1 = New DataGridView With {.Name = "DataGridView1", .Dock = DockStyle.Fill, .ReadOnly = True,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}
        btnSair = New Button With {.Name = "btnSair", .Text = "Sair", .Dock = DockStyle.Bottom}
        Controls.Add(DataGridView1)
        Controls.Add(btnSair)
        CancelButton = btnSair
        Size = New Size(1000, 600)
        StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub frm08ConvINTERegraNFE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If DataSet IsNot Nothing AndAlso DataSet.Tables.Count <> 0 Then
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = DataSet.Tables(0).TableName
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
