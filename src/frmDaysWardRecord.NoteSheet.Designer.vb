Partial Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaysWardRecord))
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        CType(Me.spr_pgNoteReadB.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_pgNoteReadB.HorizontalScrollBar.Name = ""
        CType(Me.spr_pgNoteReadB.HorizontalScrollBar, FarPoint.Win.Spread.FpScrollBar).Renderer = EnhancedScrollBarRenderer1
        Me.spr_pgNoteReadB.Location = New System.Drawing.Point(1, 1)
        Me.spr_pgNoteReadB.Name = "spr_pgNoteReadB"
        Me.spr_pgNoteReadB.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_pgNoteReadB_Sheet1})
        Me.spr_pgNoteReadB.Size = New System.Drawing.Size(1272, 730)
        Me.spr_pgNoteReadB.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_pgNoteReadB.TabIndex = 2
        '
        'spr_pgNoteReadB_Sheet1
        '
        Me.spr_pgNoteReadB_Sheet1.Reset()
        Me.spr_pgNoteReadB_Sheet1.SheetName = "Sheet1"
        Me.spr_pgNoteReadB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_pgNoteReadB_Sheet1.ColumnCount = 8
        Me.spr_pgNoteReadB_Sheet1.RowCount = 1
        Me.spr_pgNoteReadB_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "병실"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성/나이"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "일자"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "시간"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "명칭"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "작성자"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).CellType = TextCellType6
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).Label = "병실"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).Tag = "병실"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(0).Width = 70.0!
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).CellType = TextCellType7
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(1).Width = 76.0!
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).CellType = TextCellType8
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(2).Width = 83.0!
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).CellType = TextCellType9
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).Label = "성/나이"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).Tag = "성/나이"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(3).Width = 72.0!
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).CellType = TextCellType10
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).Label = "일자"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).Tag = "일자"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(4).Width = 75.0!
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).CellType = TextCellType11
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).Label = "시간"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).Tag = "시간"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(5).Width = 66.0!
        RichTextCellType2.MaxLength = 99999
        RichTextCellType2.Multiline = True
        RichTextCellType2.ReadOnly = True
        RichTextCellType2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        RichTextCellType2.WordWrap = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(6).CellType = RichTextCellType2
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(6).Label = "명칭"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(6).Locked = False
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(6).Tag = "명칭"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(6).Width = 673.0!
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).CellType = TextCellType12
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).Label = "작성자"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).Locked = True
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).Tag = "작성자"
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_pgNoteReadB_Sheet1.Columns.Get(7).Width = 82.0!
        Me.spr_pgNoteReadB_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.DefaultStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_pgNoteReadB_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_pgNoteReadB_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_pgNoteReadB_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_pgNoteReadB_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "의사지시기록"
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.중요간호기록취소, Me.열위치변경})
        Me.ctms.Name = "ctmsNs"
        Me.ctms.Size = New System.Drawing.Size(175, 48)
        '
        '중요간호기록취소
        '
        Me.중요간호기록취소.Name = "중요간호기록취소"
        Me.중요간호기록취소.Size = New System.Drawing.Size(174, 22)
        Me.중요간호기록취소.Text = "중요간호기록 취소"
        '
        '열위치변경
        '
        Me.열위치변경.Name = "열위치변경"
        Me.열위치변경.Size = New System.Drawing.Size(174, 22)
        Me.열위치변경.Text = "열 위치 변경"
        '
        'frmDaysWardRecord
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1274, 855)
        Me.Controls.Add(Me.Tab_DaysWard)
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDaysWardRecord"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "일자별 환자 기록"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.dteEndOrder.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.SearchDateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_Eymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab_DaysWard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_DaysWard.ResumeLayout(False)
        Me.TabControlPanel6.ResumeLayout(False)
        CType(Me.spr_vsRead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_vsRead_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.spr_jyRead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_jyRead_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel5.ResumeLayout(False)
        CType(Me.spr_nsRead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_nsRead_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        CType(Me.spr_pgNoteReadA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_pgNoteReadA_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.spr_prnRead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_prnRead_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel7.ResumeLayout(False)
        CType(Me.spr_ptProgressRead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ptProgressRead_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        CType(Me.spr_pgNoteReadB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_pgNoteReadB_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
