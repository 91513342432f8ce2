/*
 * Shows a window holding one chart with a single two-point bar dataset; InitializeComponent sets
 * Arial fonts, gridlines and ticks for the X, Y and Z axes.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using Guna.Charts.WinForms;


namespace Guna.Charts
{
    public class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();
        }


        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // Base disposal runs last, after the owned components are released.
            base.Dispose(disposing);
        }




        private void InitializeComponent()
        {
            this.gunaChart1 = new Guna.Charts.WinForms.GunaChart();
            this.gunaBarDataset1 = new Guna.Charts.WinForms.GunaBarDataset();
            LPoint point1 = new LPoint();
            LPoint point2 = new LPoint();
            ChartFont chartFont3 = new ChartFont();
            ChartFont chartFont1 = new ChartFont();
            ChartFont chartFont2 = new ChartFont();
            Grid grid1 = new Grid();
            Tick tick1 = new Tick();
            ChartFont fnt = new ChartFont();
            Grid grid2 = new Grid();
            Tick tick2 = new Tick();
            ChartFont chartFont5 = new ChartFont();
            Grid grid3 = new Grid();
            PointLabel pointLabel1 = new PointLabel();
            ChartFont chartFont6 = new ChartFont();
            Tick tick3 = new Tick();
            ChartFont chartFont4 = new ChartFont();
            ChartFont chartFont7 = new ChartFont();
            this.SuspendLayout();
            // 
            // gunaChart1
            // 
            this.gunaChart1.BackColor = System.Drawing.Color.White;
            this.gunaBarDataset1.DataPoints.AddRange(new LPoint[] {
            point1,
            point2});
            this.gunaChart1.Datasets.AddRange(new Interfaces.IGunaDataset[] {
            this.gunaBarDataset1});
            chartFont3.FontName = "Arial";
            this.gunaChart1.Legend.LabelFont = chartFont3;
            this.gunaChart1.Location = new System.Drawing.Point(241, 63);
            this.gunaChart1.Name = "gunaChart1";
            this.gunaChart1.Size = new System.Drawing.Size(437, 252);
            this.gunaChart1.TabIndex = 0;
            chartFont1.FontName = "Arial";
            chartFont1.Size = 12;
            chartFont1.Style = ChartFontStyle.Bold;
            this.gunaChart1.Title.Font = chartFont1;
            chartFont2.FontName = "Arial";
            this.gunaChart1.Tooltips.BodyFont = chartFont2;
            chartFont5.FontName = "Arial";
            chartFont5.Size = 9;
            chartFont5.Style = ChartFontStyle.Bold;
            this.gunaChart1.Tooltips.TitleFont = chartFont5;
            // 
            // X Axis
            // 
            this.gunaChart1.XAxes.GridLines = grid1;
            fnt.FontName = "Arial";
            tick1.Font = fnt;
            this.gunaChart1.XAxes.Ticks = tick1;
            // 
            // Y Axis
            // 
            chartFont7.FontName = "Arial";
            tick2.Font = chartFont7;
            this.gunaChart1.YAxes.GridLines = grid2;
            this.gunaChart1.YAxes.Ticks = tick2;
            //
            //Z axis
            //
            chartFont6.FontName = "Arial";
            pointLabel1.Font = chartFont6;
            this.gunaChart1.ZAxes.GridLines = grid3;
            this.gunaChart1.ZAxes.PointLabels = pointLabel1;

            chartFont4.FontName = "Arial";
            tick3.Font = chartFont4;
            this.gunaChart1.ZAxes.Ticks = tick3;


            point1.Label = "b";
            point1.Y = 1D;
            point2.Label = "a";
            point2.Y = 2D;
            this.gunaBarDataset1.Label = "Bar1";
            this.gunaBarDataset1.TargetChart = this.gunaChart1;
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(800, 450);
            this.Controls.Add(this.gunaChart1);
            this.Name = "Form1";
            this.Text = "Form1";

            this.ResumeLayout(false);

        }

        private IContainer components;
        private GunaChart gunaChart1;
        private GunaBarDataset gunaBarDataset1;
    }

}
