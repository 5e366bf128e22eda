<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BtRecup = New System.Windows.Forms.Button()
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.BtShowResa = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lblUrl = New System.Windows.Forms.Label()
        Me.lblId = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.lblToken = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtRecup
        '
        Me.BtRecup.Location = New System.Drawing.Point(147, 12)
        Me.BtRecup.Name = "BtRecup"
        Me.BtRecup.Size = New System.Drawing.Size(80, 20)
        Me.BtRecup.TabIndex = 0
        Me.BtRecup.Text = "Récupération"
        Me.BtRecup.UseVisualStyleBackColor = True
        '
        'DTPFrom
        '
        Me.DTPFrom.Location = New System.Drawing.Point(12, 12)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Size = New System.Drawing.Size(129, 20)
        Me.DTPFrom.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 205)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(935, 230)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(12, 441)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(377, 230)
        Me.TextBox2.TabIndex = 3
        '
        'BtShowResa
        '
        Me.BtShowResa.Location = New System.Drawing.Point(233, 13)
        Me.BtShowResa.Name = "BtShowResa"
        Me.BtShowResa.Size = New System.Drawing.Size(75, 19)
        Me.BtShowResa.TabIndex = 4
        Me.BtShowResa.Text = "Résa"
        Me.BtShowResa.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(314, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 19)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Class"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(395, 441)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(552, 230)
        Me.DataGridView1.TabIndex = 6
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(54, 48)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(254, 20)
        Me.txtURL.TabIndex = 7
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.Location = New System.Drawing.Point(9, 51)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(38, 13)
        Me.lblUrl.TabIndex = 8
        Me.lblUrl.Text = "URL : "
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Location = New System.Drawing.Point(8, 77)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(27, 13)
        Me.lblId.TabIndex = 9
        Me.lblId.Text = "ID : "
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(54, 74)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(254, 20)
        Me.txtID.TabIndex = 10
        '
        'txtToken
        '
        Me.txtToken.Location = New System.Drawing.Point(54, 100)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(254, 20)
        Me.txtToken.TabIndex = 12
        '
        'lblToken
        '
        Me.lblToken.AutoSize = True
        Me.lblToken.Location = New System.Drawing.Point(8, 103)
        Me.lblToken.Name = "lblToken"
        Me.lblToken.Size = New System.Drawing.Size(47, 13)
        Me.lblToken.TabIndex = 11
        Me.lblToken.Text = "Token : "
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(963, 683)
        Me.Controls.Add(Me.txtToken)
        Me.Controls.Add(Me.lblToken)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.lblUrl)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtShowResa)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DTPFrom)
        Me.Controls.Add(Me.BtRecup)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtRecup As Button
    Friend WithEvents DTPFrom As DateTimePicker
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents BtShowResa As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents txtURL As TextBox
    Friend WithEvents lblUrl As Label
    Friend WithEvents lblId As Label
    Friend WithEvents txtID As TextBox
    Friend WithEvents txtToken As TextBox
    Friend WithEvents lblToken As Label
End Class
