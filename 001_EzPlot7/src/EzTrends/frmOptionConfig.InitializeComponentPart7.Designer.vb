Namespace EzTrends
Partial Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptionConfig))
        '
        'txtMin1
        '
        Me.txtMin1.Location = New System.Drawing.Point(93, 40)
        Me.txtMin1.Name = "txtMin1"
        Me.txtMin1.Size = New System.Drawing.Size(84, 21)
        Me.txtMin1.TabIndex = 3
        Me.txtMin1.Text = "500"
        Me.txtMin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(7, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 16)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Y-Axis 1 Min."
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMax1
        '
        Me.txtMax1.Location = New System.Drawing.Point(93, 16)
        Me.txtMax1.Name = "txtMax1"
        Me.txtMax1.Size = New System.Drawing.Size(84, 21)
        Me.txtMax1.TabIndex = 1
        Me.txtMax1.Text = "2700"
        Me.txtMax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(7, 16)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 16)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Y-Axis 1 Max. "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(404, 526)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(63, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(251, 552)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(364, 16)
        Me.Label65.TabIndex = 42
        Me.Label65.Text = "Copyright © 1999 to 2008 by Example Avionics Co. All Rights Reserved."
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmOptionConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(872, 573)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Option Configurations"
        Me.TabControl1.ResumeLayout(False)
        Me.tabpage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.sCHTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.sEGTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel102.ResumeLayout(False)
        CType(Me.nRAUXAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel101.ResumeLayout(False)
        CType(Me.nLAUXAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel100.ResumeLayout(False)
        CType(Me.nHFQ2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel99.ResumeLayout(False)
        CType(Me.nHFQ1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel98.ResumeLayout(False)
        CType(Me.nOFQ2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel97.ResumeLayout(False)
        CType(Me.nOFQ1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel96.ResumeLayout(False)
        CType(Me.nVFQ2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel95.ResumeLayout(False)
        CType(Me.nVFQ1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel53.ResumeLayout(False)
        CType(Me.nNPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel54.ResumeLayout(False)
        CType(Me.nNGAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel55.ResumeLayout(False)
        CType(Me.nITTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel56.ResumeLayout(False)
        CType(Me.nBAT2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel57.ResumeLayout(False)
        CType(Me.nBAT1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel58.ResumeLayout(False)
        CType(Me.nBATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel59.ResumeLayout(False)
        CType(Me.nRFLAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel60.ResumeLayout(False)
        CType(Me.nTORQAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel43.ResumeLayout(False)
        CType(Me.nLFLAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel44.ResumeLayout(False)
        CType(Me.nAMP1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel45.ResumeLayout(False)
        CType(Me.nFPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel46.ResumeLayout(False)
        CType(Me.nDIFAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel47.ResumeLayout(False)
        CType(Me.nMAPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel48.ResumeLayout(False)
        CType(Me.nRPMAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel49.ResumeLayout(False)
        CType(Me.nHPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel50.ResumeLayout(False)
        CType(Me.nFFAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel51.ResumeLayout(False)
        CType(Me.nAMP2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel42.ResumeLayout(False)
        CType(Me.nUSDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel34.ResumeLayout(False)
        CType(Me.nOATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel35.ResumeLayout(False)
        CType(Me.nCDTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel36.ResumeLayout(False)
        CType(Me.nOILPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel37.ResumeLayout(False)
        CType(Me.nOILTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel38.ResumeLayout(False)
        CType(Me.nCLDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel39.ResumeLayout(False)
        CType(Me.nT2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel40.ResumeLayout(False)
        CType(Me.nT1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel41.ResumeLayout(False)
        CType(Me.nIATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.sLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.tLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel94.ResumeLayout(False)
        CType(Me.nTAMP2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel93.ResumeLayout(False)
        CType(Me.nAMPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel92.ResumeLayout(False)
        CType(Me.nTBAT2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel82.ResumeLayout(False)
        CType(Me.nRHYD2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel90.ResumeLayout(False)
        CType(Me.nRNGAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel83.ResumeLayout(False)
        CType(Me.nRHYDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel84.ResumeLayout(False)
        CType(Me.nRITTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel85.ResumeLayout(False)
        CType(Me.nRNPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel86.ResumeLayout(False)
        CType(Me.nRHPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel87.ResumeLayout(False)
        CType(Me.nRFPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel88.ResumeLayout(False)
        CType(Me.nRIATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel89.ResumeLayout(False)
        CType(Me.nROILPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel81.ResumeLayout(False)
        CType(Me.nRFL3Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel80.ResumeLayout(False)
        CType(Me.nRFL2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel79.ResumeLayout(False)
        CType(Me.nTRFLAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel78.ResumeLayout(False)
        CType(Me.nRFF2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel77.ResumeLayout(False)
        CType(Me.nLHYD2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel76.ResumeLayout(False)
        CType(Me.nLHYDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel75.ResumeLayout(False)
        CType(Me.nLITTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel74.ResumeLayout(False)
        CType(Me.nLTRQAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel73.ResumeLayout(False)
        CType(Me.nLNPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel72.ResumeLayout(False)
        CType(Me.nLNGAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel71.ResumeLayout(False)
        CType(Me.nLFL3Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel70.ResumeLayout(False)
        CType(Me.nTLFLAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel69.ResumeLayout(False)
        CType(Me.nLFF2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel68.ResumeLayout(False)
        CType(Me.nLFL2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel67.ResumeLayout(False)
        CType(Me.nLHPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel66.ResumeLayout(False)
        CType(Me.nLFPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel65.ResumeLayout(False)
        CType(Me.nLIATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel64.ResumeLayout(False)
        CType(Me.nLOILPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel28.ResumeLayout(False)
        CType(Me.nTOATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel29.ResumeLayout(False)
        CType(Me.nTBATAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel30.ResumeLayout(False)
        CType(Me.nRUSDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel31.ResumeLayout(False)
        CType(Me.nRDIFAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel32.ResumeLayout(False)
        CType(Me.nRRPMAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel33.ResumeLayout(False)
        CType(Me.nRMAPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        CType(Me.nRCDTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        CType(Me.nROILTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        CType(Me.nRCLDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel23.ResumeLayout(False)
        CType(Me.nRT2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel24.ResumeLayout(False)
        CType(Me.nRT1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        CType(Me.nLUSDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel26.ResumeLayout(False)
        CType(Me.nLDIFAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel27.ResumeLayout(False)
        CType(Me.nRFFAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        CType(Me.nLMAPAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        CType(Me.nLFFAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        CType(Me.nLCDTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        CType(Me.nLOILTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        CType(Me.nLCLDAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        CType(Me.nLT2Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        CType(Me.nLT1Axis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        CType(Me.nLRPMAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel91.ResumeLayout(False)
        CType(Me.nRTRQAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.rCHTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        CType(Me.rEGTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.lCHTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.lEGTAxis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel63.ResumeLayout(False)
        Me.Panel63.PerformLayout()
        Me.Panel62.ResumeLayout(False)
        Me.Panel62.PerformLayout()
        Me.Panel61.ResumeLayout(False)
        Me.Panel61.PerformLayout()
        Me.Panel52.ResumeLayout(False)
        Me.Panel52.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
