''' <summary>
''' Holds the registry master: one row a value, with its hive, key, name, type, the value now and
''' the value to put back (Mod_Master.setMaster fills it; Maintain's uninstall writes it back).
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Master
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Master = New System.Windows.Forms.DataGridView()
        CType(Me.Master, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Master
        '
        For Each name As String In New String() {"ID", "Name", "Area", "Path", "Key", "Type", "Value", "Backup"}
            Me.Master.Columns.Add(name, name)
        Next
        Me.Master.AllowUserToAddRows = False
        Me.Master.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Master.Name = "Master"
        '
        'Form_Master
        '
        Me.ClientSize = New System.Drawing.Size(800, 400)
        Me.Controls.Add(Me.Master)
        Me.Name = "Form_Master"
        Me.Text = "Master"
        CType(Me.Master, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Master As System.Windows.Forms.DataGridView
End Class
