<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSqlEditor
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
        Me.sqleditor_fctb = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.PanelParams = New System.Windows.Forms.Panel()
        Me.SqlParamEditor = New System.Windows.Forms.TextBox()
        Me.LabelParams = New System.Windows.Forms.Label()
        CType(Me.sqleditor_fctb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParams.SuspendLayout()
        Me.SuspendLayout()
        '
        'sqleditor_fctb
        '
        Me.sqleditor_fctb.AllowSeveralTextStyleDrawing = True
        Me.sqleditor_fctb.AutoCompleteBrackets = True
        Me.sqleditor_fctb.AutoCompleteBracketsList = New Char() {Global.Microsoft.VisualBasic.ChrW(40), Global.Microsoft.VisualBasic.ChrW(41), Global.Microsoft.VisualBasic.ChrW(123), Global.Microsoft.VisualBasic.ChrW(125), Global.Microsoft.VisualBasic.ChrW(91), Global.Microsoft.VisualBasic.ChrW(93), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(34), Global.Microsoft.VisualBasic.ChrW(39), Global.Microsoft.VisualBasic.ChrW(39)}
        Me.sqleditor_fctb.AutoIndentCharsPatterns = ""
        Me.sqleditor_fctb.AutoScrollMinSize = New System.Drawing.Size(0, 19)
        Me.sqleditor_fctb.BackBrush = Nothing
        Me.sqleditor_fctb.CharHeight = 19
        Me.sqleditor_fctb.CharWidth = 9
        Me.sqleditor_fctb.CommentPrefix = "--"
        Me.sqleditor_fctb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sqleditor_fctb.DescriptionFile = ""
        Me.sqleditor_fctb.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.sqleditor_fctb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sqleditor_fctb.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.sqleditor_fctb.IsReplaceMode = False
        Me.sqleditor_fctb.Language = FastColoredTextBoxNS.Language.SQL
        Me.sqleditor_fctb.LeftBracket = Global.Microsoft.VisualBasic.ChrW(40)
        Me.sqleditor_fctb.Location = New System.Drawing.Point(0, 0)
        Me.sqleditor_fctb.Margin = New System.Windows.Forms.Padding(4)
        Me.sqleditor_fctb.Name = "sqleditor_fctb"
        Me.sqleditor_fctb.Paddings = New System.Windows.Forms.Padding(5)
        Me.sqleditor_fctb.RightBracket = Global.Microsoft.VisualBasic.ChrW(41)
        Me.sqleditor_fctb.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sqleditor_fctb.ShowFoldingLines = True
        Me.sqleditor_fctb.Size = New System.Drawing.Size(600, 254)
        Me.sqleditor_fctb.TabIndex = 0
        Me.sqleditor_fctb.WordWrap = True
        Me.sqleditor_fctb.Zoom = 100
        '
        'PanelParams
        '
        Me.PanelParams.Controls.Add(Me.SqlParamEditor)
        Me.PanelParams.Controls.Add(Me.LabelParams)
        Me.PanelParams.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelParams.Location = New System.Drawing.Point(0, 254)
        Me.PanelParams.Name = "PanelParams"
        Me.PanelParams.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelParams.Size = New System.Drawing.Size(600, 56)
        Me.PanelParams.TabIndex = 1
        '
        'SqlParamEditor
        '
        Me.SqlParamEditor.Dock = System.Windows.Forms.DockStyle.Top
        Me.SqlParamEditor.Font = New System.Drawing.Font("Consolas", 9.75!)
        Me.SqlParamEditor.Location = New System.Drawing.Point(5, 25)
        Me.SqlParamEditor.Name = "SqlParamEditor"
        Me.SqlParamEditor.Size = New System.Drawing.Size(590, 23)
        Me.SqlParamEditor.TabIndex = 1
        '
        'LabelParams
        '
        Me.LabelParams.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelParams.Location = New System.Drawing.Point(5, 5)
        Me.LabelParams.Name = "LabelParams"
        Me.LabelParams.Size = New System.Drawing.Size(590, 20)
        Me.LabelParams.TabIndex = 0
        Me.LabelParams.Text = "Query Params (values for each ? in the query, comma separated, e.g. $id, $status)"
        '
        'FormSqlEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sqleditor_fctb)
        Me.Controls.Add(Me.PanelParams)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FormSqlEditor"
        Me.Size = New System.Drawing.Size(600, 310)
        CType(Me.sqleditor_fctb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParams.ResumeLayout(False)
        Me.PanelParams.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sqleditor_fctb As FastColoredTextBoxNS.FastColoredTextBox
    Friend WithEvents PanelParams As System.Windows.Forms.Panel
    Friend WithEvents SqlParamEditor As System.Windows.Forms.TextBox
    Friend WithEvents LabelParams As System.Windows.Forms.Label

End Class
