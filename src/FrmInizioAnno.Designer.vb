<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInizioAnno
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlBarra = New Indice_Corsi_EvneVex.PanelNoFlick()
        Me.ChkAiutoLettura = New System.Windows.Forms.CheckBox()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.BtnCartella = New System.Windows.Forms.Button()
        Me.FlpCorsi = New Indice_Corsi_EvneVex.AntiFlickerFlowLayoutPanel()
        Me.BtnMathMagic = New System.Windows.Forms.Button()
        Me.PnlBarra.SuspendLayout()
        Me.FlpCorsi.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBarra
        '
        Me.PnlBarra.BackColor = System.Drawing.Color.Transparent
        Me.PnlBarra.Controls.Add(Me.ChkAiutoLettura)
        Me.PnlBarra.Controls.Add(Me.BtnReset)
        Me.PnlBarra.Controls.Add(Me.BtnCartella)
        Me.PnlBarra.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlBarra.Location = New System.Drawing.Point(0, 0)
        Me.PnlBarra.Name = "PnlBarra"
        Me.PnlBarra.Size = New System.Drawing.Size(984, 60)
        Me.PnlBarra.TabIndex = 0
        '
        'ChkAiutoLettura
        '
        Me.ChkAiutoLettura.AutoSize = True
        Me.ChkAiutoLettura.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ChkAiutoLettura.Location = New System.Drawing.Point(130, 18)
        Me.ChkAiutoLettura.Name = "ChkAiutoLettura"
        Me.ChkAiutoLettura.Size = New System.Drawing.Size(122, 24)
        Me.ChkAiutoLettura.TabIndex = 2
        Me.ChkAiutoLettura.Text = "Aiuto lettura"
        Me.ChkAiutoLettura.UseVisualStyleBackColor = True
        '
        'BtnReset
        '
        Me.BtnReset.Image = Global.Indice_Corsi_EvneVex.My.Resources.Resources.reset
        Me.BtnReset.Location = New System.Drawing.Point(66, 6)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(48, 48)
        Me.BtnReset.TabIndex = 1
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'BtnCartella
        '
        Me.BtnCartella.Image = Global.Indice_Corsi_EvneVex.My.Resources.Resources.cartella
        Me.BtnCartella.Location = New System.Drawing.Point(12, 6)
        Me.BtnCartella.Name = "BtnCartella"
        Me.BtnCartella.Size = New System.Drawing.Size(48, 48)
        Me.BtnCartella.TabIndex = 0
        Me.BtnCartella.UseVisualStyleBackColor = True
        '
        'FlpCorsi
        '
        Me.FlpCorsi.AutoScroll = True
        Me.FlpCorsi.BackColor = System.Drawing.Color.Transparent
        Me.FlpCorsi.Controls.Add(Me.BtnMathMagic)
        Me.FlpCorsi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlpCorsi.Location = New System.Drawing.Point(0, 60)
        Me.FlpCorsi.Name = "FlpCorsi"
        Me.FlpCorsi.Padding = New System.Windows.Forms.Padding(10)
        Me.FlpCorsi.Size = New System.Drawing.Size(984, 611)
        Me.FlpCorsi.TabIndex = 1
        '
        'BtnMathMagic
        '
        Me.BtnMathMagic.BackgroundImage = Global.Indice_Corsi_EvneVex.My.Resources.Resources.pulsante
        Me.BtnMathMagic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMathMagic.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold)
        Me.BtnMathMagic.Name = "BtnMathMagic"
        Me.BtnMathMagic.Size = New System.Drawing.Size(180, 120)
        Me.BtnMathMagic.TabIndex = 0
        Me.BtnMathMagic.Text = "MathMagic"
        Me.BtnMathMagic.UseVisualStyleBackColor = True
        '
        'FrmInizioAnno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.Indice_Corsi_EvneVex.My.Resources.Resources.sfondo_benvenuti
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(984, 671)
        Me.Controls.Add(Me.FlpCorsi)
        Me.Controls.Add(Me.PnlBarra)
        Me.Icon = New System.Drawing.Icon(New System.IO.MemoryStream(Global.Indice_Corsi_EvneVex.My.Resources.Resources.icona_indice))
        Me.Name = "FrmInizioAnno"
        Me.Text = "Indice corsi"
        Me.PnlBarra.ResumeLayout(False)
        Me.PnlBarra.PerformLayout()
        Me.FlpCorsi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBarra As PanelNoFlick
    Friend WithEvents ChkAiutoLettura As CheckBox
    Friend WithEvents BtnReset As Button
    Friend WithEvents BtnCartella As Button
    Friend WithEvents FlpCorsi As AntiFlickerFlowLayoutPanel
    Friend WithEvents BtnMathMagic As Button
End Class
