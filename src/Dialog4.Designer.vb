<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog4
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Grd_0401 = New System.Windows.Forms.DataGridView()
        Me.Col_Nm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Ch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Grd_0401, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(123, 262)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Size = New System.Drawing.Size(89, 26)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 26)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'Grd_0401
        '
        Me.Grd_0401.AllowUserToAddRows = False
        Me.Grd_0401.AllowUserToDeleteRows = False
        Me.Grd_0401.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Nm, Me.Col_Ch})
        Me.Grd_0401.RowHeadersVisible = False
        Me.Grd_0401.Location = New System.Drawing.Point(12, 12)
        Me.Grd_0401.Size = New System.Drawing.Size(306, 240)
        Me.Grd_0401.Name = "Grd_0401"
        '
        'Col_Nm
        '
        Me.Col_Nm.HeaderText = "ブロック名称"
        Me.Col_Nm.ReadOnly = True
        Me.Col_Nm.Width = 200
        Me.Col_Nm.Name = "Col_Nm"
        '
        'Col_Ch
        '
        Me.Col_Ch.HeaderText = "記号"
        Me.Col_Ch.MaxInputLength = 1
        Me.Col_Ch.Width = 80
        Me.Col_Ch.Name = "Col_Ch"
        '
        'Dialog4
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(330, 308)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ブロック記号"
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Grd_0401)
        Me.Name = "Dialog4"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Grd_0401, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Grd_0401 As System.Windows.Forms.DataGridView
    Friend WithEvents Col_Nm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Ch As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
