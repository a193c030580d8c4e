<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStats
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Year = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BABIP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.P = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Year, Me.BABIP, Me.GB, Me.FB, Me.LD, Me.P})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(370, 192)
        Me.DataGridView1.TabIndex = 0
        '
        'Year
        '
        Me.Year.HeaderText = "Year"
        Me.Year.Name = "Year"
        Me.Year.ReadOnly = True
        Me.Year.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Year.Width = 50
        '
        'BABIP
        '
        Me.BABIP.HeaderText = "BABIP"
        Me.BABIP.Name = "BABIP"
        Me.BABIP.ReadOnly = True
        Me.BABIP.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BABIP.Width = 50
        '
        'GB
        '
        Me.GB.HeaderText = "GB%"
        Me.GB.Name = "GB"
        Me.GB.ReadOnly = True
        Me.GB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GB.Width = 50
        '
        'FB
        '
        Me.FB.HeaderText = "FB%"
        Me.FB.Name = "FB"
        Me.FB.ReadOnly = True
        Me.FB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FB.Width = 50
        '
        'LD
        '
        Me.LD.HeaderText = "LD%"
        Me.LD.Name = "LD"
        Me.LD.ReadOnly = True
        Me.LD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LD.Width = 50
        '
        'P
        '
        Me.P.HeaderText = "POP%"
        Me.P.Name = "P"
        Me.P.ReadOnly = True
        Me.P.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.P.Width = 50
        '
        'frmStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(370, 192)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStats"
        Me.Text = "Breakdown for "
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Year As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BABIP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents P As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
