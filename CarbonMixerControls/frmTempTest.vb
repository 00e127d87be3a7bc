''' <summary>
''' The new database viewer, on trial: shows any table of the main Carbon Mixer database, read-only.
''' </summary>
Public Class frmTempTest
    Inherits System.Windows.Forms.Form

    Private ReadOnly tables As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Database Viewer"
        ClientSize = New Size(800, 500)
        Controls.Add(grid)
        Controls.Add(tables)
        Dim database As New DatabaseFile(FileManager.DATA_LIBRARY_PATH & "\CarbonMixerDatabase.cdbx")
        For Each table As DataTable In database.dsCarbonMixer.Tables
            tables.Items.Add(table)
        Next
        tables.DisplayMember = "TableName"
        AddHandler tables.SelectedIndexChanged, Sub() grid.DataSource = tables.SelectedItem
        If tables.Items.Count > 0 Then tables.SelectedIndex = 0
    End Sub
End Class
