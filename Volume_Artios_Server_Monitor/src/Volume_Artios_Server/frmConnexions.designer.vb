Namespace Volume_Artios_Server
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnexions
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConnexions))
        Me.lvw_Connexions = New System.Windows.Forms.ListView()
        Me.iml_Connexions = New System.Windows.Forms.ImageList(Me.components)
        Me.pan_Haut = New System.Windows.Forms.Panel()
        Me.lbl_Pic_licences = New System.Windows.Forms.Label()
        Me.pan_Bas = New System.Windows.Forms.Panel()
        Me.btn_Fermer = New System.Windows.Forms.Button()
        Me.pan_Haut.SuspendLayout()
        Me.pan_Bas.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvw_Connexions
        '
        Me.lvw_Connexions.AutoArrange = False
        Me.lvw_Connexions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw_Connexions.GridLines = True
        Me.lvw_Connexions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
        Me.lvw_Connexions.Location = New System.Drawing.Point(0, 43)
        Me.lvw_Connexions.MultiSelect = False
        Me.lvw_Connexions.Name = "lvw_Connexions"
        Me.lvw_Connexions.Size = New System.Drawing.Size(714, 352)
        Me.lvw_Connexions.SmallImageList = Me.iml_Connexions
        Me.lvw_Connexions.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvw_Connexions.TabIndex = 15
        Me.lvw_Connexions.UseCompatibleStateImageBehavior = False
        Me.lvw_Connexions.View = System.Windows.Forms.View.Details
        '
        'iml_Connexions
        '
        Me.iml_Connexions.ImageStream = CType(resources.GetObject("iml_Connexions.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml_Connexions.TransparentColor = System.Drawing.Color.Transparent
        Me.iml_Connexions.Images.SetKeyName(0, "Poste.ico")
        '
        'pan_Haut
        '
        Me.pan_Haut.Controls.Add(Me.lbl_Pic_licences)
        Me.pan_Haut.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_Haut.Location = New System.Drawing.Point(0, 0)
        Me.pan_Haut.Name = "pan_Haut"
        Me.pan_Haut.Size = New System.Drawing.Size(714, 43)
        Me.pan_Haut.TabIndex = 16
        '
        'lbl_Pic_licences
        '
        Me.lbl_Pic_licences.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Pic_licences.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pic_licences.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Pic_licences.Name = "lbl_Pic_licences"
        Me.lbl_Pic_licences.Size = New System.Drawing.Size(690, 23)
        Me.lbl_Pic_licences.TabIndex = 4
        Me.lbl_Pic_licences.Text = "xxx"
        Me.lbl_Pic_licences.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan_Bas
        '
        Me.pan_Bas.Controls.Add(Me.btn_Fermer)
        Me.pan_Bas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan_Bas.Location = New System.Drawing.Point(0, 395)
        Me.pan_Bas.Name = "pan_Bas"
        Me.pan_Bas.Size = New System.Drawing.Size(714, 36)
        Me.pan_Bas.TabIndex = 14
        '
        'btn_Fermer
        '
        Me.btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Fermer.AutoSize = True
        Me.btn_Fermer.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Fermer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Fermer.Location = New System.Drawing.Point(626, 6)
        Me.btn_Fermer.Name = "btn_Fermer"
        Me.btn_Fermer.Size = New System.Drawing.Size(76, 23)
        Me.btn_Fermer.TabIndex = 6
        Me.btn_Fermer.Text = "[X] Fermer"
        '
        'frmConnexions
        '
        Me.AcceptButton = Me.btn_Fermer
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Fermer
        Me.ClientSize = New System.Drawing.Size(714, 431)
        Me.Controls.Add(Me.lvw_Connexions)
        Me.Controls.Add(Me.pan_Haut)
        Me.Controls.Add(Me.pan_Bas)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmConnexions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[X] Etat des connexions"
        Me.pan_Haut.ResumeLayout(False)
        Me.pan_Bas.ResumeLayout(False)
        Me.pan_Bas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvw_Connexions As System.Windows.Forms.ListView
    Friend WithEvents pan_Haut As System.Windows.Forms.Panel
    Friend WithEvents lbl_Pic_licences As System.Windows.Forms.Label
    Friend WithEvents pan_Bas As System.Windows.Forms.Panel
    Friend WithEvents btn_Fermer As System.Windows.Forms.Button
    Friend WithEvents iml_Connexions As System.Windows.Forms.ImageList
End Class
End Namespace
