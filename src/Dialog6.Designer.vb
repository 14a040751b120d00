<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog6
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Add_Button = New System.Windows.Forms.Button()
        Me.Del_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(595, 388)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 34)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 26)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 26)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeight = 44
        Me.DataGridView1.Columns.Add("jyougen", "上限" & Global.Microsoft.VisualBasic.ChrW(10) & "(m)")
        Me.DataGridView1.Columns.Add("kagen", "下限" & Global.Microsoft.VisualBasic.ChrW(10) & "(m)")
        Me.DataGridView1.Columns.Add("kuutyuu", "空中重量" & Global.Microsoft.VisualBasic.ChrW(10) & "(kN/m3)")
        Me.DataGridView1.Columns.Add("suityuu", "水中重量" & Global.Microsoft.VisualBasic.ChrW(10) & "(kN/m3)")
        Me.DataGridView1.Columns.Add("dsw", "土質" & Global.Microsoft.VisualBasic.ChrW(10) & "0砂 1粘")
        Me.DataGridView1.Columns.Add("n_masatu", "内部摩擦角" & Global.Microsoft.VisualBasic.ChrW(10) & "(度)")
        Me.DataGridView1.Columns.Add("nentyaku", "粘着力" & Global.Microsoft.VisualBasic.ChrW(10) & "(kN/m2)")
        Me.DataGridView1.Columns.Add("n_koubai", "粘着力勾配" & Global.Microsoft.VisualBasic.ChrW(10) & "(kN/m3)")
        Me.DataGridView1.Columns(1).ReadOnly = True
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 30
        Me.DataGridView1.Size = New System.Drawing.Size(778, 370)
        Me.DataGridView1.TabIndex = 0
        '
        'Add_Button
        '
        Me.Add_Button.Location = New System.Drawing.Point(12, 392)
        Me.Add_Button.Name = "Add_Button"
        Me.Add_Button.Size = New System.Drawing.Size(89, 26)
        Me.Add_Button.TabIndex = 1
        Me.Add_Button.Text = "追加"
        '
        'Del_Button
        '
        Me.Del_Button.Location = New System.Drawing.Point(107, 392)
        Me.Del_Button.Name = "Del_Button"
        Me.Del_Button.Size = New System.Drawing.Size(89, 26)
        Me.Del_Button.TabIndex = 2
        Me.Del_Button.Text = "削除"
        '
        'Dialog6
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(802, 430)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Add_Button)
        Me.Controls.Add(Me.Del_Button)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog6"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "土圧作用（前面側）"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Add_Button As System.Windows.Forms.Button
    Friend WithEvents Del_Button As System.Windows.Forms.Button
End Class
