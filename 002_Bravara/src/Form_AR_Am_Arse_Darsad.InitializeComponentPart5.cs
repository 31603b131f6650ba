/*
 * Sets the remaining control and form properties, then resumes layout and ends initialization.
 */
namespace Bravara
{
    partial class Form_AR_Am_Arse_Darsad
    {
        private void InitializeComponentPart5()
        {
            Janus.Windows.GridEX.GridEXLayout gridEX13_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Am_Arse_Darsad));
            this.comboBoxEx10.Size = new System.Drawing.Size(284, 21);
            this.comboBoxEx10.TabIndex = 346;
            this.comboItem52.Text = "ترمیم ناشی از حفاری آسفالت";
            this.comboItem52.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem52.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem53.Text = "ترمیم مسیر بتنی";
            this.comboItem53.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem53.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // textboxX_fensaro53
            // 
            this.textboxX_fensaro53.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro53.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro53.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro53.Enabled = false;
            this.textboxX_fensaro53.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro53.Location = new System.Drawing.Point(474, 510);
            this.textboxX_fensaro53.MaxLength = 150;
            this.textboxX_fensaro53.Name = "textboxX_fensaro53";
            this.textboxX_fensaro53.Size = new System.Drawing.Size(78, 21);
            this.textboxX_fensaro53.TabIndex = 345;
            this.textboxX_fensaro53.TypeAll = fensaro.TypeAll.چیزی_نیست;
            this.textboxX_fensaro53.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideOnFocus;
            // 
            // labelX71
            // 
            this.labelX71.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX71.AutoSize = true;
            this.labelX71.BackColor = System.Drawing.Color.Transparent;
            this.labelX71.Location = new System.Drawing.Point(558, 512);
            this.labelX71.Name = "labelX71";
            this.labelX71.Size = new System.Drawing.Size(54, 16);
            this.labelX71.TabIndex = 344;
            this.labelX71.Text = "تاریخ اجرا تا";
            // 
            // labelX72
            // 
            this.labelX72.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX72.AutoSize = true;
            this.labelX72.BackColor = System.Drawing.Color.Transparent;
            this.labelX72.Location = new System.Drawing.Point(764, 512);
            this.labelX72.Name = "labelX72";
            this.labelX72.Size = new System.Drawing.Size(54, 16);
            this.labelX72.TabIndex = 343;
            this.labelX72.Text = "تاریخ اجرا از";
            // 
            // textboxX_fensaro60
            // 
            this.textboxX_fensaro60.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro60.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro60.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro60.Enabled = false;
            this.textboxX_fensaro60.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro60.Location = new System.Drawing.Point(680, 510);
            this.textboxX_fensaro60.MaxLength = 150;
            this.textboxX_fensaro60.Name = "textboxX_fensaro60";
            this.textboxX_fensaro60.Size = new System.Drawing.Size(78, 21);
            this.textboxX_fensaro60.TabIndex = 342;
            this.textboxX_fensaro60.TypeAll = fensaro.TypeAll.چیزی_نیست;
            this.textboxX_fensaro60.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideOnFocus;
            // 
            // textboxX_fensaro62
            // 
            this.textboxX_fensaro62.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro62.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro62.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro62.Enabled = false;
            this.textboxX_fensaro62.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro62.Location = new System.Drawing.Point(193, 510);
            this.textboxX_fensaro62.MaxLength = 150;
            this.textboxX_fensaro62.Name = "textboxX_fensaro62";
            this.textboxX_fensaro62.Size = new System.Drawing.Size(124, 21);
            this.textboxX_fensaro62.TabIndex = 339;
            this.textboxX_fensaro62.TypeAll = fensaro.TypeAll.چیزی_نیست;
            this.textboxX_fensaro62.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideOnFocus;
            // 
            // labelX74
            // 
            this.labelX74.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX74.AutoSize = true;
            this.labelX74.BackColor = System.Drawing.Color.Transparent;
            this.labelX74.Location = new System.Drawing.Point(323, 512);
            this.labelX74.Name = "labelX74";
            this.labelX74.Size = new System.Drawing.Size(63, 16);
            this.labelX74.TabIndex = 338;
            this.labelX74.Text = "مبلغ متر مربع";
            // 
            // textboxX_fensaro63
            // 
            this.textboxX_fensaro63.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro63.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro63.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro63.Location = new System.Drawing.Point(193, 537);
            this.textboxX_fensaro63.MaxLength = 150;
            this.textboxX_fensaro63.Name = "textboxX_fensaro63";
            this.textboxX_fensaro63.Size = new System.Drawing.Size(565, 21);
            this.textboxX_fensaro63.TabIndex = 337;
            this.textboxX_fensaro63.TypeAll = fensaro.TypeAll.چیزی_نیست;
            this.textboxX_fensaro63.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideOnFocus;
            // 
            // labelX75
            // 
            this.labelX75.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX75.AutoSize = true;
            this.labelX75.BackColor = System.Drawing.Color.Transparent;
            this.labelX75.Location = new System.Drawing.Point(793, 537);
            this.labelX75.Name = "labelX75";
            this.labelX75.Size = new System.Drawing.Size(25, 16);
            this.labelX75.TabIndex = 336;
            this.labelX75.Text = "شرح";
            this.comboItem54.Text = "ترمیم موزاییک و سنگ فرش";
            this.comboItem54.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem54.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem55.Text = "ترمیم خاکی";
            this.comboItem55.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem55.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem56.Text = "ترمیم ناشی از حفاری با هر عنوان مرتبط با ادرات";
            this.comboItem56.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem56.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // gridEX13
            // 
            this.gridEX13.AlternatingColors = true;
            this.gridEX13.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX13_DesignTimeLayout.LayoutString = resources.GetString("gridEX13_DesignTimeLayout.LayoutString");
            this.gridEX13.DesignTimeLayout = gridEX13_DesignTimeLayout;
            this.gridEX13.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX13.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX13.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX13.GroupByBoxVisible = false;
            this.gridEX13.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX13.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.gridEX13.Location = new System.Drawing.Point(12, 7);
            this.gridEX13.Name = "gridEX13";
            this.gridEX13.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX13.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX13.ScrollBarWidth = 17;
            this.gridEX13.Size = new System.Drawing.Size(990, 467);
            this.gridEX13.TabIndex = 348;
            this.gridEX13.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // Form_AR_Am_Arse_Darsad
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1014, 621);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("A1Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Name = "Form_AR_Am_Arse_Darsad";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ضریب اراضی";
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel14.ResumeLayout(false);
            this.tabControlPanel15.ResumeLayout(false);
            this.tabControlPanel15.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX12)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX11)).EndInit();
            this.tabControlPanel8.ResumeLayout(false);
            this.tabControlPanel8.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX5)).EndInit();
            this.tabControlPanel13.ResumeLayout(false);
            this.tabControlPanel13.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX10)).EndInit();
            this.tabControlPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.gridEX1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
            this.tabControl2.ResumeLayout(false);
            this.tabControlPanel3.ResumeLayout(false);
            this.tabControlPanel3.PerformLayout();
            this.tabControlPanel12.ResumeLayout(false);
            this.tabControlPanel12.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX9)).EndInit();
            this.tabControlPanel4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).EndInit();
            this.tabControl3.ResumeLayout(false);
            this.tabControlPanel7.ResumeLayout(false);
            this.tabControlPanel7.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX4)).EndInit();
            this.tabControlPanel2.ResumeLayout(false);
            this.tabControlPanel2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX2)).EndInit();
            this.tabControlPanel9.ResumeLayout(false);
            this.tabControlPanel9.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX6)).EndInit();
            this.tabControlPanel10.ResumeLayout(false);
            this.tabControlPanel10.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX7)).EndInit();
            this.tabControlPanel11.ResumeLayout(false);
            this.tabControlPanel11.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX8)).EndInit();
            this.tabControlPanel5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl4)).EndInit();
            this.tabControl4.ResumeLayout(false);
            this.tabControlPanel6.ResumeLayout(false);
            this.tabControlPanel6.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.tabControlPanel16.ResumeLayout(false);
            this.tabControlPanel16.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gridEX13)).EndInit();
            this.ResumeLayout(false);

        }
    }
}
