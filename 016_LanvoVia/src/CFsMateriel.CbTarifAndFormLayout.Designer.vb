Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFsMateriel))
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance97.BackColor = System.Drawing.SystemColors.Highlight
        Appearance97.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance97
        Me.CbTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance98.BackColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.CardAreaAppearance = Appearance98
        Appearance99.BorderColor = System.Drawing.Color.Silver
        Appearance99.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbTarif.DisplayLayout.Override.CellAppearance = Appearance99
        Me.CbTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.CbTarif.DisplayLayout.Override.CellPadding = 0
        Appearance100.BackColor = System.Drawing.SystemColors.Control
        Appearance100.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance100.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance100.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance100.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance100
        Appearance101.TextHAlignAsString = "Left"
        Me.CbTarif.DisplayLayout.Override.HeaderAppearance = Appearance101
        Me.CbTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance102.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance102
        Appearance103.BackColor = System.Drawing.SystemColors.Window
        Appearance103.BorderColor = System.Drawing.Color.Silver
        Me.CbTarif.DisplayLayout.Override.RowAppearance = Appearance103
        Me.CbTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance104.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance104
        Me.CbTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbTarif.DisplayMember = "Tarif"
        Me.CbTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTarif.Location = New System.Drawing.Point(115, 102)
        Me.CbTarif.MaxDropDownItems = 15
        Me.CbTarif.Name = "CbTarif"
        Me.CbTarif.Size = New System.Drawing.Size(125, 22)
        Me.CbTarif.TabIndex = 24
        Me.CbTarif.ValueMember = "Tarif"
        Me.CbTarif.Visible = False
        ' 
        ' CFsMateriel
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 776)
        Me.Controls.Add(Me.BdnMateriel)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.GrpEntête)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1000, 700)
        Me.Name = "CFsMateriel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Sortie Matériel"
        Me.TbReference.ResumeLayout(False)
        CType(Me.GrpRefCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpRefCols.ResumeLayout(False)
        CType(Me.OptRColMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRColPrixPrefab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRColPrixBrut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRColPrixNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRcolCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptRefTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptRefTotal.ResumeLayout(False)
        CType(Me.OptRefTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAcReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalcManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuStripCommun.ResumeLayout(False)
        CType(Me.BdsAcReference, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbMateriel.ResumeLayout(False)
        CType(Me.GrpFmMateriel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFmMateriel.ResumeLayout(False)
        CType(Me.CkFmMateriel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpMatCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpMatCols.ResumeLayout(False)
        CType(Me.OptMColMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMColPrixPrefab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMColPrixBrut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMColPrixNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMcolCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptMatTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptMatTotal.ResumeLayout(False)
        CType(Me.OptMatTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMateriel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsMateriel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbPrefabrication.ResumeLayout(False)
        CType(Me.GrpFmPrefabrication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFmPrefabrication.ResumeLayout(False)
        CType(Me.CkFmPrefabrication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpPrefSort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPrefSort.ResumeLayout(False)
        CType(Me.OptPrefSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptPrefTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptPrefTotal.ResumeLayout(False)
        CType(Me.OptPrefTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpPrefCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPrefCols.ResumeLayout(False)
        CType(Me.OptPColMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPColPrixPrefab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPColPrixBrut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPColPrixNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPcolCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPrefabrication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsPrefabrication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.OptDebitageRegroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDebitageRegroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDebitageRegroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDebitageSort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDebitageSort.ResumeLayout(False)
        CType(Me.OptDebitageSort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptDebitageTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptDebitageTotal.ResumeLayout(False)
        CType(Me.OptDebitageTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDebitageCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDebitageCols.ResumeLayout(False)
        CType(Me.OptDColMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptDColPrixPrefab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptDColPrixBrut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptDColPrixNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptDcolCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDebitage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsDebitage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GridObjets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Divers.ResumeLayout(False)
        Me.Divers.PerformLayout()
        CType(Me.ChpRemLstPref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpRemLstMat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.GridClients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.GridCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuStripGridCatalogue.ResumeLayout(False)
        CType(Me.BdsTarifToTexte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdnMateriel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdnMateriel.ResumeLayout(False)
        Me.BdnMateriel.PerformLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        CType(Me.GrpEntête, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEntête.ResumeLayout(False)
        Me.GrpEntête.PerformLayout()
        CType(Me.CbAdresse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptNoSortie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbAffaire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsClientsToObjet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpQte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDwgName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpChantier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpObjet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoSortie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsEntete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Datas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbDefTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
