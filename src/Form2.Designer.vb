<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TBIdResa = New System.Windows.Forms.TextBox()
        Me.LblIdResa = New System.Windows.Forms.Label()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TBDate = New System.Windows.Forms.TextBox()
        Me.LblHeure = New System.Windows.Forms.Label()
        Me.TBHeure = New System.Windows.Forms.TextBox()
        Me.LblNom = New System.Windows.Forms.Label()
        Me.TBNom = New System.Windows.Forms.TextBox()
        Me.LblPrenom = New System.Windows.Forms.Label()
        Me.TBPrenom = New System.Windows.Forms.TextBox()
        Me.LblCvts = New System.Windows.Forms.Label()
        Me.TBCvt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TBMail = New System.Windows.Forms.TextBox()
        Me.LblTel = New System.Windows.Forms.Label()
        Me.TBTel = New System.Windows.Forms.TextBox()
        Me.LblPays = New System.Windows.Forms.Label()
        Me.TBPays = New System.Windows.Forms.TextBox()
        Me.LblComment = New System.Windows.Forms.Label()
        Me.TBComm = New System.Windows.Forms.TextBox()
        Me.CkBBC = New System.Windows.Forms.CheckBox()
        Me.RBStatutR = New System.Windows.Forms.RadioButton()
        Me.RBStatutC = New System.Windows.Forms.RadioButton()
        Me.BtPost = New System.Windows.Forms.Button()
        Me.TBReponse = New System.Windows.Forms.TextBox()
        Me.BtRAZ = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBIdZC = New System.Windows.Forms.TextBox()
        Me.RbStatutA = New System.Windows.Forms.RadioButton()
        Me.BtPatch = New System.Windows.Forms.Button()
        Me.BtPut = New System.Windows.Forms.Button()
        Me.LblTable = New System.Windows.Forms.Label()
        Me.TBTable = New System.Windows.Forms.TextBox()
        Me.CBTable = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'TBIdResa
        '
        Me.TBIdResa.Location = New System.Drawing.Point(57, 6)
        Me.TBIdResa.Name = "TBIdResa"
        Me.TBIdResa.Size = New System.Drawing.Size(100, 20)
        Me.TBIdResa.TabIndex = 0
        '
        'LblIdResa
        '
        Me.LblIdResa.AutoSize = True
        Me.LblIdResa.Location = New System.Drawing.Point(12, 9)
        Me.LblIdResa.Name = "LblIdResa"
        Me.LblIdResa.Size = New System.Drawing.Size(44, 13)
        Me.LblIdResa.TabIndex = 1
        Me.LblIdResa.Text = "Id Résa"
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(12, 35)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(30, 13)
        Me.LblDate.TabIndex = 3
        Me.LblDate.Text = "Date"
        '
        'TBDate
        '
        Me.TBDate.Location = New System.Drawing.Point(57, 32)
        Me.TBDate.Name = "TBDate"
        Me.TBDate.Size = New System.Drawing.Size(100, 20)
        Me.TBDate.TabIndex = 2
        '
        'LblHeure
        '
        Me.LblHeure.AutoSize = True
        Me.LblHeure.Location = New System.Drawing.Point(163, 35)
        Me.LblHeure.Name = "LblHeure"
        Me.LblHeure.Size = New System.Drawing.Size(36, 13)
        Me.LblHeure.TabIndex = 5
        Me.LblHeure.Text = "Heure"
        '
        'TBHeure
        '
        Me.TBHeure.Location = New System.Drawing.Point(208, 32)
        Me.TBHeure.Name = "TBHeure"
        Me.TBHeure.Size = New System.Drawing.Size(100, 20)
        Me.TBHeure.TabIndex = 4
        '
        'LblNom
        '
        Me.LblNom.AutoSize = True
        Me.LblNom.Location = New System.Drawing.Point(12, 61)
        Me.LblNom.Name = "LblNom"
        Me.LblNom.Size = New System.Drawing.Size(29, 13)
        Me.LblNom.TabIndex = 7
        Me.LblNom.Text = "Nom"
        '
        'TBNom
        '
        Me.TBNom.Location = New System.Drawing.Point(57, 58)
        Me.TBNom.Name = "TBNom"
        Me.TBNom.Size = New System.Drawing.Size(100, 20)
        Me.TBNom.TabIndex = 6
        '
        'LblPrenom
        '
        Me.LblPrenom.AutoSize = True
        Me.LblPrenom.Location = New System.Drawing.Point(163, 61)
        Me.LblPrenom.Name = "LblPrenom"
        Me.LblPrenom.Size = New System.Drawing.Size(43, 13)
        Me.LblPrenom.TabIndex = 9
        Me.LblPrenom.Text = "Prénom"
        '
        'TBPrenom
        '
        Me.TBPrenom.Location = New System.Drawing.Point(208, 58)
        Me.TBPrenom.Name = "TBPrenom"
        Me.TBPrenom.Size = New System.Drawing.Size(100, 20)
        Me.TBPrenom.TabIndex = 8
        '
        'LblCvts
        '
        Me.LblCvts.AutoSize = True
        Me.LblCvts.Location = New System.Drawing.Point(314, 35)
        Me.LblCvts.Name = "LblCvts"
        Me.LblCvts.Size = New System.Drawing.Size(49, 13)
        Me.LblCvts.TabIndex = 11
        Me.LblCvts.Text = "Couverts"
        '
        'TBCvt
        '
        Me.TBCvt.Location = New System.Drawing.Point(369, 32)
        Me.TBCvt.Name = "TBCvt"
        Me.TBCvt.Size = New System.Drawing.Size(100, 20)
        Me.TBCvt.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Email"
        '
        'TBMail
        '
        Me.TBMail.Location = New System.Drawing.Point(57, 84)
        Me.TBMail.Name = "TBMail"
        Me.TBMail.Size = New System.Drawing.Size(100, 20)
        Me.TBMail.TabIndex = 12
        '
        'LblTel
        '
        Me.LblTel.AutoSize = True
        Me.LblTel.Location = New System.Drawing.Point(12, 113)
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Size = New System.Drawing.Size(22, 13)
        Me.LblTel.TabIndex = 15
        Me.LblTel.Text = "Tel"
        '
        'TBTel
        '
        Me.TBTel.Location = New System.Drawing.Point(57, 110)
        Me.TBTel.Name = "TBTel"
        Me.TBTel.Size = New System.Drawing.Size(100, 20)
        Me.TBTel.TabIndex = 14
        '
        'LblPays
        '
        Me.LblPays.AutoSize = True
        Me.LblPays.Location = New System.Drawing.Point(12, 139)
        Me.LblPays.Name = "LblPays"
        Me.LblPays.Size = New System.Drawing.Size(30, 13)
        Me.LblPays.TabIndex = 17
        Me.LblPays.Text = "Pays"
        '
        'TBPays
        '
        Me.TBPays.Location = New System.Drawing.Point(57, 136)
        Me.TBPays.Name = "TBPays"
        Me.TBPays.Size = New System.Drawing.Size(100, 20)
        Me.TBPays.TabIndex = 16
        '
        'LblComment
        '
        Me.LblComment.AutoSize = True
        Me.LblComment.Location = New System.Drawing.Point(12, 165)
        Me.LblComment.Name = "LblComment"
        Me.LblComment.Size = New System.Drawing.Size(39, 13)
        Me.LblComment.TabIndex = 19
        Me.LblComment.Text = "Comm."
        '
        'TBComm
        '
        Me.TBComm.Location = New System.Drawing.Point(57, 162)
        Me.TBComm.Name = "TBComm"
        Me.TBComm.Size = New System.Drawing.Size(100, 20)
        Me.TBComm.TabIndex = 18
        '
        'CkBBC
        '
        Me.CkBBC.AutoSize = True
        Me.CkBBC.Location = New System.Drawing.Point(369, 8)
        Me.CkBBC.Name = "CkBBC"
        Me.CkBBC.Size = New System.Drawing.Size(85, 17)
        Me.CkBBC.TabIndex = 20
        Me.CkBBC.Text = "Bon Cadeau"
        Me.CkBBC.UseVisualStyleBackColor = True
        '
        'RBStatutR
        '
        Me.RBStatutR.AutoSize = True
        Me.RBStatutR.Location = New System.Drawing.Point(15, 188)
        Me.RBStatutR.Name = "RBStatutR"
        Me.RBStatutR.Size = New System.Drawing.Size(65, 17)
        Me.RBStatutR.TabIndex = 21
        Me.RBStatutR.TabStop = True
        Me.RBStatutR.Text = "Réservé"
        Me.RBStatutR.UseVisualStyleBackColor = True
        '
        'RBStatutC
        '
        Me.RBStatutC.AutoSize = True
        Me.RBStatutC.Location = New System.Drawing.Point(111, 188)
        Me.RBStatutC.Name = "RBStatutC"
        Me.RBStatutC.Size = New System.Drawing.Size(66, 17)
        Me.RBStatutC.TabIndex = 22
        Me.RBStatutC.TabStop = True
        Me.RBStatutC.Text = "Confirmé"
        Me.RBStatutC.UseVisualStyleBackColor = True
        '
        'BtPost
        '
        Me.BtPost.Location = New System.Drawing.Point(12, 211)
        Me.BtPost.Name = "BtPost"
        Me.BtPost.Size = New System.Drawing.Size(75, 23)
        Me.BtPost.TabIndex = 23
        Me.BtPost.Text = "POST"
        Me.BtPost.UseVisualStyleBackColor = True
        '
        'TBReponse
        '
        Me.TBReponse.Location = New System.Drawing.Point(12, 240)
        Me.TBReponse.Multiline = True
        Me.TBReponse.Name = "TBReponse"
        Me.TBReponse.Size = New System.Drawing.Size(457, 175)
        Me.TBReponse.TabIndex = 24
        '
        'BtRAZ
        '
        Me.BtRAZ.Location = New System.Drawing.Point(93, 211)
        Me.BtRAZ.Name = "BtRAZ"
        Me.BtRAZ.Size = New System.Drawing.Size(75, 23)
        Me.BtRAZ.TabIndex = 25
        Me.BtRAZ.Text = "RAZ"
        Me.BtRAZ.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(163, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Id ZC"
        '
        'TBIdZC
        '
        Me.TBIdZC.Location = New System.Drawing.Point(208, 2)
        Me.TBIdZC.Name = "TBIdZC"
        Me.TBIdZC.Size = New System.Drawing.Size(100, 20)
        Me.TBIdZC.TabIndex = 26
        '
        'RbStatutA
        '
        Me.RbStatutA.AutoSize = True
        Me.RbStatutA.Location = New System.Drawing.Point(183, 188)
        Me.RbStatutA.Name = "RbStatutA"
        Me.RbStatutA.Size = New System.Drawing.Size(58, 17)
        Me.RbStatutA.TabIndex = 28
        Me.RbStatutA.TabStop = True
        Me.RbStatutA.Text = "Annulé"
        Me.RbStatutA.UseVisualStyleBackColor = True
        '
        'BtPatch
        '
        Me.BtPatch.Location = New System.Drawing.Point(174, 211)
        Me.BtPatch.Name = "BtPatch"
        Me.BtPatch.Size = New System.Drawing.Size(75, 23)
        Me.BtPatch.TabIndex = 29
        Me.BtPatch.Text = "PATCH"
        Me.BtPatch.UseVisualStyleBackColor = True
        '
        'BtPut
        '
        Me.BtPut.Location = New System.Drawing.Point(255, 211)
        Me.BtPut.Name = "BtPut"
        Me.BtPut.Size = New System.Drawing.Size(75, 23)
        Me.BtPut.TabIndex = 30
        Me.BtPut.Text = "PUT"
        Me.BtPut.UseVisualStyleBackColor = True
        '
        'LblTable
        '
        Me.LblTable.AutoSize = True
        Me.LblTable.Location = New System.Drawing.Point(324, 64)
        Me.LblTable.Name = "LblTable"
        Me.LblTable.Size = New System.Drawing.Size(34, 13)
        Me.LblTable.TabIndex = 32
        Me.LblTable.Text = "Table"
        '
        'TBTable
        '
        Me.TBTable.Location = New System.Drawing.Point(369, 61)
        Me.TBTable.Name = "TBTable"
        Me.TBTable.Size = New System.Drawing.Size(100, 20)
        Me.TBTable.TabIndex = 31
        '
        'CBTable
        '
        Me.CBTable.AutoSize = True
        Me.CBTable.Location = New System.Drawing.Point(327, 87)
        Me.CBTable.Name = "CBTable"
        Me.CBTable.Size = New System.Drawing.Size(53, 17)
        Me.CBTable.TabIndex = 33
        Me.CBTable.Text = "Table"
        Me.CBTable.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 450)
        Me.Controls.Add(Me.CBTable)
        Me.Controls.Add(Me.LblTable)
        Me.Controls.Add(Me.TBTable)
        Me.Controls.Add(Me.BtPut)
        Me.Controls.Add(Me.BtPatch)
        Me.Controls.Add(Me.RbStatutA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TBIdZC)
        Me.Controls.Add(Me.BtRAZ)
        Me.Controls.Add(Me.TBReponse)
        Me.Controls.Add(Me.BtPost)
        Me.Controls.Add(Me.RBStatutC)
        Me.Controls.Add(Me.RBStatutR)
        Me.Controls.Add(Me.CkBBC)
        Me.Controls.Add(Me.LblComment)
        Me.Controls.Add(Me.TBComm)
        Me.Controls.Add(Me.LblPays)
        Me.Controls.Add(Me.TBPays)
        Me.Controls.Add(Me.LblTel)
        Me.Controls.Add(Me.TBTel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TBMail)
        Me.Controls.Add(Me.LblCvts)
        Me.Controls.Add(Me.TBCvt)
        Me.Controls.Add(Me.LblPrenom)
        Me.Controls.Add(Me.TBPrenom)
        Me.Controls.Add(Me.LblNom)
        Me.Controls.Add(Me.TBNom)
        Me.Controls.Add(Me.LblHeure)
        Me.Controls.Add(Me.TBHeure)
        Me.Controls.Add(Me.LblDate)
        Me.Controls.Add(Me.TBDate)
        Me.Controls.Add(Me.LblIdResa)
        Me.Controls.Add(Me.TBIdResa)
        Me.Name = "Form2"
        Me.Text = "Form2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TBIdResa As TextBox
    Friend WithEvents LblIdResa As Label
    Friend WithEvents LblDate As Label
    Friend WithEvents TBDate As TextBox
    Friend WithEvents LblHeure As Label
    Friend WithEvents TBHeure As TextBox
    Friend WithEvents LblNom As Label
    Friend WithEvents TBNom As TextBox
    Friend WithEvents LblPrenom As Label
    Friend WithEvents TBPrenom As TextBox
    Friend WithEvents LblCvts As Label
    Friend WithEvents TBCvt As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TBMail As TextBox
    Friend WithEvents LblTel As Label
    Friend WithEvents TBTel As TextBox
    Friend WithEvents LblPays As Label
    Friend WithEvents TBPays As TextBox
    Friend WithEvents LblComment As Label
    Friend WithEvents TBComm As TextBox
    Friend WithEvents CkBBC As CheckBox
    Friend WithEvents RBStatutR As RadioButton
    Friend WithEvents RBStatutC As RadioButton
    Friend WithEvents BtPost As Button
    Friend WithEvents TBReponse As TextBox
    Friend WithEvents BtRAZ As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents TBIdZC As TextBox
    Friend WithEvents RbStatutA As RadioButton
    Friend WithEvents BtPatch As Button
    Friend WithEvents BtPut As Button
    Friend WithEvents LblTable As Label
    Friend WithEvents TBTable As TextBox
    Friend WithEvents CBTable As CheckBox
End Class
