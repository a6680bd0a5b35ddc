Namespace Volume_Artios_Server
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.btn_Annuler = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.pan_Bas = New System.Windows.Forms.Panel()
        Me.ongr_Config = New System.Windows.Forms.TabControl()
        Me.ong_General = New System.Windows.Forms.TabPage()
        Me.txt_RepertoireArtios = New VoluSoft.Controls.VSTextBox()
        Me.txt_Num_Port_Serveur = New VoluSoft.Controls.VSTextBox()
        Me.chk_DemarrageAuto = New VoluSoft.Controls.VSCheckBox()
        Me.chk_Num_Port_Serveur = New VoluSoft.Controls.VSCheckBox()
        Me.pan_Bas.SuspendLayout()
        Me.ongr_Config.SuspendLayout()
        Me.ong_General.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Annuler
        '
        Me.btn_Annuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Annuler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_Annuler.Location = New System.Drawing.Point(610, 7)
        Me.btn_Annuler.Name = "btn_Annuler"
        Me.btn_Annuler.Size = New System.Drawing.Size(75, 23)
        Me.btn_Annuler.TabIndex = 6
        Me.btn_Annuler.Text = "[X] Annuler"
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.SystemColors.Control
        Me.btn_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_OK.Location = New System.Drawing.Point(527, 7)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.TabIndex = 5
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'pan_Bas
        '
        Me.pan_Bas.Controls.Add(Me.btn_OK)
        Me.pan_Bas.Controls.Add(Me.btn_Annuler)
        Me.pan_Bas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan_Bas.Location = New System.Drawing.Point(0, 422)
        Me.pan_Bas.Name = "pan_Bas"
        Me.pan_Bas.Size = New System.Drawing.Size(695, 36)
        Me.pan_Bas.TabIndex = 1
        '
        'ongr_Config
        '
        Me.ongr_Config.Controls.Add(Me.ong_General)
        Me.ongr_Config.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ongr_Config.Location = New System.Drawing.Point(0, 0)
        Me.ongr_Config.Name = "ongr_Config"
        Me.ongr_Config.SelectedIndex = 0
        Me.ongr_Config.Size = New System.Drawing.Size(695, 422)
        Me.ongr_Config.TabIndex = 0
        '
        'ong_General
        '
        Me.ong_General.Controls.Add(Me.txt_RepertoireArtios)
        Me.ong_General.Controls.Add(Me.txt_Num_Port_Serveur)
        Me.ong_General.Controls.Add(Me.chk_DemarrageAuto)
        Me.ong_General.Controls.Add(Me.chk_Num_Port_Serveur)
        Me.ong_General.Location = New System.Drawing.Point(4, 22)
        Me.ong_General.Name = "ong_General"
        Me.ong_General.Padding = New System.Windows.Forms.Padding(3)
        Me.ong_General.Size = New System.Drawing.Size(687, 396)
        Me.ong_General.TabIndex = 0
        Me.ong_General.Text = "[X] Général"
        Me.ong_General.UseVisualStyleBackColor = True
        '
        'txt_RepertoireArtios
        '
        Me.txt_RepertoireArtios.Autoscaling = True
        Me.txt_RepertoireArtios.BoxWidth = 400
        Me.txt_RepertoireArtios.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_RepertoireArtios.LabelText = "[X] Répertoire partagé de configuration Artios"
        Me.txt_RepertoireArtios.Location = New System.Drawing.Point(23, 157)
        Me.txt_RepertoireArtios.Name = "txt_RepertoireArtios"
        Me.txt_RepertoireArtios.RbtnImage = CType(resources.GetObject("txt_RepertoireArtios.RbtnImage"),System.Drawing.Image)
        Me.txt_RepertoireArtios.RbtnVisible = true
        Me.txt_RepertoireArtios.Size = New System.Drawing.Size(641, 20)
        Me.txt_RepertoireArtios.TabIndex = 4
        '
        'txt_Num_Port_Serveur
        '
        Me.txt_Num_Port_Serveur.Autoscaling = True
        Me.txt_Num_Port_Serveur.BoxDataType = VoluSoft.Controls.eTextBoxDataType.Integer
        Me.txt_Num_Port_Serveur.BoxText = "00000"
        Me.txt_Num_Port_Serveur.BoxWidth = 60
        Me.txt_Num_Port_Serveur.LabelFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Num_Port_Serveur.LabelText = "[X] Port d'écoute"
        Me.txt_Num_Port_Serveur.Location = New System.Drawing.Point(244, 68)
        Me.txt_Num_Port_Serveur.MaxValue = 65535
        Me.txt_Num_Port_Serveur.MinValue = 1025
        Me.txt_Num_Port_Serveur.Name = "txt_Num_Port_Serveur"
        Me.txt_Num_Port_Serveur.Size = New System.Drawing.Size(60, 20)
        Me.txt_Num_Port_Serveur.TabIndex = 2
        Me.txt_Num_Port_Serveur.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_DemarrageAuto
        '
        Me.chk_DemarrageAuto.ImageList = Nothing
        Me.chk_DemarrageAuto.LabelText = "[X] Lancement automatique au démarrage de Windows"
        Me.chk_DemarrageAuto.Location = New System.Drawing.Point(23, 25)
        Me.chk_DemarrageAuto.Name = "chk_DemarrageAuto"
        Me.chk_DemarrageAuto.RbtnButtonEnabled = false
        Me.chk_DemarrageAuto.Size = New System.Drawing.Size(417, 20)
        Me.chk_DemarrageAuto.TabIndex = 0
        '
        'chk_Num_Port_Serveur
        '
        Me.chk_Num_Port_Serveur.ImageList = Nothing
        Me.chk_Num_Port_Serveur.LabelText = "xxx"
        Me.chk_Num_Port_Serveur.Location = New System.Drawing.Point(23, 68)
        Me.chk_Num_Port_Serveur.Name = "chk_Num_Port_Serveur"
        Me.chk_Num_Port_Serveur.RbtnButtonEnabled = false
        Me.chk_Num_Port_Serveur.Size = New System.Drawing.Size(225, 20)
        Me.chk_Num_Port_Serveur.TabIndex = 1
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 458)
        Me.Controls.Add(Me.ongr_Config)
        Me.Controls.Add(Me.pan_Bas)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[X] Configuration du Volume Artios Server Monitor"
        Me.pan_Bas.ResumeLayout(false)
        Me.ongr_Config.ResumeLayout(false)
        Me.ong_General.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents btn_Annuler As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents pan_Bas As System.Windows.Forms.Panel
    Friend WithEvents ongr_Config As System.Windows.Forms.TabControl
    Friend WithEvents ong_General As System.Windows.Forms.TabPage
    Friend WithEvents chk_DemarrageAuto As VoluSoft.Controls.VSCheckBox
    Friend WithEvents txt_Num_Port_Serveur As VoluSoft.Controls.VSTextBox
    Friend WithEvents chk_Num_Port_Serveur As VoluSoft.Controls.VSCheckBox
    Friend WithEvents txt_RepertoireArtios As VoluSoft.Controls.VSTextBox
End Class
End Namespace
