<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JoinTableControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.txtrightfield = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtleftfield = New System.Windows.Forms.ComboBox()
        Me.txtjoin = New System.Windows.Forms.ComboBox()
        Me.txtjointype = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtrightfield
        '
        Me.txtrightfield.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtrightfield.FormattingEnabled = True
        Me.txtrightfield.Location = New System.Drawing.Point(456, 5)
        Me.txtrightfield.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtrightfield.Name = "txtrightfield"
        Me.txtrightfield.Size = New System.Drawing.Size(159, 31)
        Me.txtrightfield.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtleftfield, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtjoin, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtjointype, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtrightfield, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(619, 40)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtleftfield
        '
        Me.txtleftfield.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtleftfield.FormattingEnabled = True
        Me.txtleftfield.Location = New System.Drawing.Point(276, 5)
        Me.txtleftfield.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtleftfield.Name = "txtleftfield"
        Me.txtleftfield.Size = New System.Drawing.Size(172, 31)
        Me.txtleftfield.TabIndex = 4
        '
        'txtjoin
        '
        Me.txtjoin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtjoin.FormattingEnabled = True
        Me.txtjoin.Location = New System.Drawing.Point(121, 5)
        Me.txtjoin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtjoin.Name = "txtjoin"
        Me.txtjoin.Size = New System.Drawing.Size(147, 31)
        Me.txtjoin.TabIndex = 3
        '
        'txtjointype
        '
        Me.txtjointype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtjointype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtjointype.FormattingEnabled = True
        Me.txtjointype.Items.AddRange(New Object() {"INNER JOIN", "LEFT JOIN", "RIGHT JOIN"})
        Me.txtjointype.Location = New System.Drawing.Point(4, 5)
        Me.txtjointype.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtjointype.Name = "txtjointype"
        Me.txtjointype.Size = New System.Drawing.Size(109, 31)
        Me.txtjointype.TabIndex = 2
        '
        'JoinTableControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "JoinTableControl"
        Me.Size = New System.Drawing.Size(619, 40)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtrightfield As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtleftfield As System.Windows.Forms.ComboBox
    Friend WithEvents txtjoin As System.Windows.Forms.ComboBox
    Friend WithEvents txtjointype As System.Windows.Forms.ComboBox

End Class
