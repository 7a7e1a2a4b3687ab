Partial Class FrmPharm
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPharm))

        'MenuAchatDel
        '
        Me.MenuAchatDel.Name = "MenuAchatDel"
        Me.MenuAchatDel.Size = New System.Drawing.Size(129, 22)
        Me.MenuAchatDel.Text = "Supprimer"
        '
        'MenuDistDel
        '
        Me.MenuDistDel.Name = "MenuDistDel"
        Me.MenuDistDel.Size = New System.Drawing.Size(129, 22)
        Me.MenuDistDel.Text = "Supprimer"
        '
        'MenuArt
        '
        Me.MenuArt.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuArt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuArtMod, Me.MenuArtDel, Me.MenuArtHist})
        Me.MenuArt.Name = "MenuArt"
        Me.MenuArt.Size = New System.Drawing.Size(148, 76)
        '
        'MenuArtMod
        '
        Me.MenuArtMod.Name = "MenuArtMod"
        Me.MenuArtMod.Size = New System.Drawing.Size(147, 24)
        Me.MenuArtMod.Text = "Modifier"
        '
        'MenuArtDel
        '
        Me.MenuArtDel.Name = "MenuArtDel"
        Me.MenuArtDel.Size = New System.Drawing.Size(147, 24)
        Me.MenuArtDel.Text = "Supprimer"
        '
        'MenuArtHist
        '
        Me.MenuArtHist.Name = "MenuArtHist"
        Me.MenuArtHist.Size = New System.Drawing.Size(147, 24)
        Me.MenuArtHist.Text = "Historique"
        '
        'MenuArtPic
        '
        Me.MenuArtPic.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuArtPic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuArPictBig, Me.MenuArtPicMod, Me.MenuArtPicDel})
        Me.MenuArtPic.Name = "MenuArt"
        Me.MenuArtPic.Size = New System.Drawing.Size(148, 76)
        '
        'MenuArPictBig
        '
        Me.MenuArPictBig.Name = "MenuArPictBig"
        Me.MenuArPictBig.Size = New System.Drawing.Size(147, 24)
        Me.MenuArPictBig.Text = "Agrandir"
        '
        'MenuArtPicMod
        '
        Me.MenuArtPicMod.Name = "MenuArtPicMod"
        Me.MenuArtPicMod.Size = New System.Drawing.Size(147, 24)
        Me.MenuArtPicMod.Text = "Modifier"
        '
        'MenuArtPicDel
        '
        Me.MenuArtPicDel.Name = "MenuArtPicDel"
        Me.MenuArtPicDel.Size = New System.Drawing.Size(147, 24)
        Me.MenuArtPicDel.Text = "Supprimer"
        '
        'MenuFourn
        '
        Me.MenuFourn.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuFourn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFournMod, Me.MenuFournDel, Me.MenuFournHist})
        Me.MenuFourn.Name = "MenuArt"
        Me.MenuFourn.Size = New System.Drawing.Size(148, 76)
        '
        'MenuFournMod
        '
        Me.MenuFournMod.Name = "MenuFournMod"
        Me.MenuFournMod.Size = New System.Drawing.Size(147, 24)
        Me.MenuFournMod.Text = "Modifier"
        '
        'MenuFournDel
        '
        Me.MenuFournDel.Name = "MenuFournDel"
        Me.MenuFournDel.Size = New System.Drawing.Size(147, 24)
        Me.MenuFournDel.Text = "Supprimer"
        '
        'MenuFournHist
        '
        Me.MenuFournHist.Name = "MenuFournHist"
        Me.MenuFournHist.Size = New System.Drawing.Size(147, 24)
        Me.MenuFournHist.Text = "Historique"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "photo.png")
        Me.ImageList1.Images.SetKeyName(1, "pdf.gif")
        '
        'MenuPicsAchat
        '
        Me.MenuPicsAchat.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuPicsAchat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MunuPicsAchatShow, Me.ToolStripMenuItem1})
        Me.MenuPicsAchat.Name = "MenuPicsAchat"
        Me.MenuPicsAchat.Size = New System.Drawing.Size(148, 52)
        '
        'MunuPicsAchatShow
        '
        Me.MunuPicsAchatShow.Name = "MunuPicsAchatShow"
        Me.MunuPicsAchatShow.Size = New System.Drawing.Size(147, 24)
        Me.MunuPicsAchatShow.Text = "Afficher"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(147, 24)
        Me.ToolStripMenuItem1.Text = "Supprimer"
        '
        'MenuAchat
        '
        Me.MenuAchat.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuAchat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAchatDell})
        Me.MenuAchat.Name = "MenuArt"
        Me.MenuAchat.Size = New System.Drawing.Size(153, 28)
        '
        'MenuAchatDell
        '
        Me.MenuAchatDell.Name = "MenuAchatDell"
        Me.MenuAchatDell.Size = New System.Drawing.Size(152, 24)
        Me.MenuAchatDell.Text = "Supprimerr"
        '
        'MenuDist
        '
        Me.MenuDist.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuDist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDistDell})
        Me.MenuDist.Name = "MenuArt"
        Me.MenuDist.Size = New System.Drawing.Size(148, 28)
        '
        'MenuDistDell
        '
        Me.MenuDistDell.Name = "MenuDistDell"
        Me.MenuDistDell.Size = New System.Drawing.Size(147, 24)
        Me.MenuDistDell.Text = "Supprimer"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'CmdOpenInvt
        '
        Me.CmdOpenInvt.AllowDrop = True
        Me.CmdOpenInvt.BackColor = System.Drawing.Color.White
        Me.CmdOpenInvt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CmdOpenInvt.Dock = System.Windows.Forms.DockStyle.Top
        Me.CmdOpenInvt.FlatAppearance.BorderSize = 0
        Me.CmdOpenInvt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOpenInvt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOpenInvt.ForeColor = System.Drawing.Color.White
        Me.CmdOpenInvt.Image = CType(resources.GetObject("CmdOpenInvt.Image"), System.Drawing.Image)
        Me.CmdOpenInvt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenInvt.Location = New System.Drawing.Point(0, 0)
        Me.CmdOpenInvt.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdOpenInvt.Name = "CmdOpenInvt"
        Me.CmdOpenInvt.Size = New System.Drawing.Size(1827, 70)
        Me.CmdOpenInvt.TabIndex = 126
        Me.CmdOpenInvt.Text = "            Inventaire"
        Me.CmdOpenInvt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOpenInvt.UseVisualStyleBackColor = False
        '
        'MenuJrlPrint
        '
        Me.MenuJrlPrint.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuJrlPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuJrlPrintAchat, Me.MenuJrlPrintDist})
        Me.MenuJrlPrint.Name = "MenuPicsAchat"
        Me.MenuJrlPrint.Size = New System.Drawing.Size(186, 52)
        '
        'MenuJrlPrintAchat
        '
        Me.MenuJrlPrintAchat.Name = "MenuJrlPrintAchat"
        Me.MenuJrlPrintAchat.Size = New System.Drawing.Size(185, 24)
        Me.MenuJrlPrintAchat.Text = "Les achats"
        '
        'MenuJrlPrintDist
        '
        Me.MenuJrlPrintDist.Name = "MenuJrlPrintDist"
        Me.MenuJrlPrintDist.Size = New System.Drawing.Size(185, 24)
        Me.MenuJrlPrintDist.Text = "Les distributions"
        '
        'FrmPharm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1827, 922)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CmdOpenInvt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmPharm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PHarmacie"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.TabStock.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PnMain.ResumeLayout(False)
        Me.PL3.ResumeLayout(False)
        Me.PL3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PL4.ResumeLayout(False)
        Me.PL2.ResumeLayout(False)
        Me.PL2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PL1.ResumeLayout(False)
        Me.PL1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.PanelEx9.ResumeLayout(False)
        CType(Me.FlexArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx8.ResumeLayout(False)
        Me.PanelEx6.ResumeLayout(False)
        Me.TabArt.ResumeLayout(False)
        Me.Tab0.ResumeLayout(False)
        Me.Tab0.PerformLayout()
        CType(Me.CmdReINV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicArt1.ResumeLayout(False)
        CType(Me.PicArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx27.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        CType(Me.FlexArtS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.FlexFourn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx13.ResumeLayout(False)
        Me.PanelEx10.ResumeLayout(False)
        Me.PanelEx10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Pic6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx12.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.PanelEx15.ResumeLayout(False)
        CType(Me.FlexAchat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx14.ResumeLayout(False)
        Me.PanelEx14.PerformLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx16.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TxtAchat0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.FlexDist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.PanelEx11.ResumeLayout(False)
        Me.PanelEx11.PerformLayout()
        Me.TxtDist233.ResumeLayout(False)
        CType(Me.TxtDist0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.PanelEx18.ResumeLayout(False)
        CType(Me.FlexHist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        Me.PanelEx17.ResumeLayout(False)
        Me.PanelEx17.PerformLayout()
        Me.PanelEx23.ResumeLayout(False)
        Me.PanelEx19.ResumeLayout(False)
        CType(Me.HistoDt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoDt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.PanelEx21.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.JrFlexAchat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JrFlexDist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx20.ResumeLayout(False)
        Me.PanelEx20.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TxtJrl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJrl0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.PanelEx24.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.C1FlexGridClassic8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGridClassic9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx22.ResumeLayout(False)
        Me.PanelEx22.PerformLayout()
        CType(Me.DateTimeInput7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTimeInput8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.PanelEx26.ResumeLayout(False)
        CType(Me.FlexInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx25.ResumeLayout(False)
        Me.PanelEx25.PerformLayout()
        Me.PanelEx7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.MenuArt.ResumeLayout(False)
        Me.MenuArtPic.ResumeLayout(False)
        Me.MenuFourn.ResumeLayout(False)
        Me.MenuPicsAchat.ResumeLayout(False)
        Me.MenuAchat.ResumeLayout(False)
        Me.MenuDist.ResumeLayout(False)
        Me.MenuJrlPrint.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
