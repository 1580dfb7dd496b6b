/*
 * Draws a live speed-versus-time chart for interleaved axis samples, in a form that starts on top
 * of other windows. A 10 ms timer invalidates the picture box, and its Paint handler sets the
 * origin, recomputes scales from the ranges held in moveTestControl, then renders a dashed
 * labelled grid and the sample lines into an off-screen bitmap before copying it to the screen.
 * Load and Resize derive the plot rectangle from the box size minus fixed margins, and every
 * drawing step reads that rectangle. Which axes get a line depends on rows of the current mainForm
 * table, and closing the form clears a flag in GlobalVariables.
 */
namespace FenroFen
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Drawing.Drawing2D;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using System.Data;
    
    /// <summary>
    /// Chart window; the Paint, Resize and Tick handlers all share the page fields below, so the
    /// page fields must be set before the first paint.
    /// </summary>
    public class scopeST : System.Windows.Forms.Form
    {
        public System.String m_cardType;

        public System.Int32 m_cardNo;

        /// <summary>
        /// Chooses the configuration type that drawSampleLines matches rows against: 1 selects type
        /// "7", and any other value selects "5".
        /// </summary>
        public System.Int32 m_moveType;

        /// <summary>
        /// Bound when the form is constructed, to the table at mainForm.m_curindex at that moment;
        /// later changes to that index do not rebind it.
        /// </summary>
        private System.Data.DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        /// <summary>
        /// Number of axes whose samples are interleaved in the shared lists; it also sizes the
        /// per-axis arrays in drawSampleLines, where only indexes 0 to 7 get a legend entry or a
        /// line.
        /// </summary>
        public System.Int32 m_totalAxisNum = 2;

        /// <summary>
        /// Pixels per pulse/s; set by changeScale on every paint.
        /// </summary>
        private System.Single m_yScale = 1f;

        /// <summary>
        /// Pixels per millisecond; set by changeScale on every paint.
        /// </summary>
        private System.Single m_xScale = 1f;

        /// <summary>
        /// Text scale factor: plot width divided by 500, so a 500 px wide plot gives 1.0.
        /// </summary>
        private System.Single m_mScale = 1f;

        /// <summary>
        /// Minimum pixel distance between two labelled grid lines; lines that would come closer are
        /// skipped.
        /// </summary>
        private System.Double m_minDis = 50.0;

        /// <summary>
        /// Lower bound for the time full-scale, so at least 500 ms always spans the plot width.
        /// </summary>
        public System.Double m_rangeTimeMin = 500.0;

        /// <summary>
        /// Lower bound for the speed full-scale, so at least 1000 pulse/s always spans the plot
        /// height.
        /// </summary>
        public System.Double m_rangeSpeedMin = 1000.0;

        /// <summary>
        /// Pixel position of the chart origin, the bottom-left corner of the plot area; reset on
        /// every paint.
        /// </summary>
        private System.Drawing.PointF m_drawOrgPt = new System.Drawing.PointF(0f, 0f);

        /// <summary>
        /// Pixel margin on both the left and the right of the plot area.
        /// </summary>
        private System.Int32 m_xDisLeft = 50;

        /// <summary>
        /// Pixel margin at both the top and the bottom of the plot area.
        /// </summary>
        private System.Int32 m_yDisLeft = 20;

        private System.Int32 m_nPageWidth;

        private System.Int32 m_nPageHeight;

        /// <summary>
        /// Plot-area sizes and edges in pixels, derived from the box size and the margins. Example:
        /// a 600x400 box gives width 500, height 360, left 50, right 550, top 20, bottom 380.
        /// </summary>
        private System.Double m_duPageWidth;

        private System.Double m_duPageHeight;

        private System.Double m_duPageLeft;

        private System.Double m_duPageBottom;

        private System.Double m_duPageTop;

        private System.Double m_duPageRight;

        /// <summary>
        /// Replaced on each paint by the list reference held in moveTestControl, so the chart reads
        /// those lists directly rather than a copy.
        /// </summary>
        private System.Collections.Generic.List<System.Double> m_speedData = new System.Collections.Generic.List<System.Double>();

        private System.Collections.Generic.List<System.Double> m_timeData = new System.Collections.Generic.List<System.Double>();

        /// <summary>
        /// Red pen for the two axes.
        /// </summary>
        private System.Drawing.Pen mypen = new System.Drawing.Pen(System.Drawing.Color.Red, 1f);

        public scopeST()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Checks the menu item to match the designer's TopMost setting, computes the plot
        /// rectangle, starts the repaint timer and localises the title.
        /// </summary>
        private void scopeST_Load(System.Object sender, System.EventArgs e)
        {
            this.alwaysShow.Checked = true;

            this.m_nPageWidth = this.scopeBox.Width;
            this.m_nPageHeight = this.scopeBox.Height;

            // Subtracts the margin twice because it applies to both sides; Resize repeats this
            // same calculation.
            this.m_duPageWidth = this.m_nPageWidth - 2 * this.m_xDisLeft;
            this.m_duPageHeight = this.m_nPageHeight - 2 * this.m_yDisLeft;

            this.m_duPageLeft = this.m_xDisLeft;
            this.m_duPageBottom = this.m_nPageHeight - this.m_yDisLeft;
            this.m_duPageTop = this.m_yDisLeft;
            this.m_duPageRight = this.m_nPageWidth - this.m_xDisLeft;

            this.workTimer.Start();
            // With a 10 ms interval, each tick only invalidates the box, so the chart repaints as
            // fast as the message loop allows, up to about 100 times a second.
            this.workTimer.Interval = 10;

            setString();
        }

        /// <summary>
        /// Passes the current title to the language manager as the lookup key and writes back
        /// whatever it leaves in the ref argument.
        /// </summary>
        private void setString()
        {
            String strDlg = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(strDlg, ref strDlg);
            this.Text = strDlg;
        }

        private void scopeST_FormClosed(System.Object sender, System.Windows.Forms.FormClosedEventArgs e)
        {
            GlobalVariables.m_STcope = false;
        }


        /// <summary>
        /// Renders into a bitmap the size of the box and copies it in one call, so the grid and the
        /// lines appear together instead of being built on screen piece by piece.
        /// </summary>
        private void scopeBox_Paint(System.Object sender, System.Windows.Forms.PaintEventArgs e)
        {
            Graphics graphics = e.Graphics;

            this.m_drawOrgPt.X = (System.Single)this.m_duPageLeft;
            this.m_drawOrgPt.Y = (System.Single)this.m_duPageBottom;

            // Must run before drawing, because both the grid spacing and the sample points use the
            // scales it sets.
            this.changeScale();

            Bitmap bitmap = new Bitmap(this.m_nPageWidth, this.m_nPageHeight);
            Graphics graphic = Graphics.FromImage(bitmap);
            this.drawEdgePic(graphic);
            this.drawSampleLines(graphic, this.m_moveType);
            graphics.DrawImage(bitmap, 0, 0);
            graphic.Dispose();
            bitmap.Dispose();
        }

        /// <summary>
        /// Scales map the larger of the live range and the minimum onto the plot area. Example:
        /// width 500 and m_rangeTime[1] = 2000 give 0.25 px per ms; height 360 and m_rangeSpeed[1]
        /// = 4000 give 0.09 px per pulse/s.
        /// </summary>
        private void changeScale()
        {
            this.m_mScale = (System.Single)(this.m_duPageWidth / 500.0);

            this.m_xScale = (System.Single)(this.m_duPageWidth / System.Math.Max(moveTestControl.m_rangeTime[1], this.m_rangeTimeMin));
            this.m_yScale = (System.Single)(this.m_duPageHeight / System.Math.Max(moveTestControl.m_rangeSpeed[1], this.m_rangeSpeedMin));
        }


        /// <summary>
        /// Picks the axes that are switched on, draws a coloured legend, then draws each axis's
        /// samples as connected segments.
        /// </summary>
        private void drawSampleLines(System.Drawing.Graphics graphic, System.Int32 moveType)
        {
            Int32 i;


            String type = "5";
            if (moveType == 1)
            {
                type = "7";
            }

            // An entry is 1 only if a matching row sets it to "1"; axes with no matching row stay
            // 0 and are not drawn.
            Int32[] selectOrNot = new Int32[32];

            // Scans the whole table once for each axis; among several matching rows for the same
            // axis, the last "1" or "0" wins, and other values leave the entry unchanged.
            for (i = 1; i <= m_totalAxisNum; i++)
            {
                if (m_table.Rows.Count > 0)
                {
                    foreach (DataRow dr in m_table.Rows)
                    {
                        String typeValue = dr["配置类型"].ToString();
                        String itemValue = dr["配置项"].ToString();
                        String axisValueS = dr["轴数"].ToString();
                        String valueValue = dr["配置值"].ToString();

                        // Parsed for every row before the type test, so any row whose axis column
                        // is not an integer throws FormatException here.
                        Int32 axisValue = int.Parse(axisValueS);
                        if (typeValue == type)
                        {
                            if (itemValue == "运动轴选择" && axisValue == i)
                            {
                                if (valueValue == "1")
                                {
                                    selectOrNot[i - 1] = 1;
                                }
                                if (valueValue == "0")
                                {
                                    selectOrNot[i - 1] = 0;
                                }
                            }
                        }
                    }
                }
            }


            // Speed and time lists are read in parallel by index, so the speed list must hold at
            // least as many entries as the time list.
            m_speedData = moveTestControl.m_speedData;
            m_timeData = moveTestControl.m_timeData;


            Double[] time = new Double[m_totalAxisNum], oldTime = new Double[m_totalAxisNum];
            Double[] speed = new Double[m_totalAxisNum], oldSpeed = new Double[m_totalAxisNum];
            Double[] yLoc = new Double[m_totalAxisNum], yOldLoc = new Double[m_totalAxisNum];
            
            
            for(i=0;i<m_totalAxisNum ;i++)
            {
                time[i] = 0;
                oldTime[i] = 0;
                speed[i] = 0;
                oldSpeed[i] = 0;
                yLoc[i] = 0;
                yOldLoc[i] = 0;
            }


            // Colour order here must match the legend colours in the switch below, so that label
            // "#n" and line n share a colour.
            Pen[] penList = new Pen[] { new Pen(Color.White, 1), new Pen(Color.LimeGreen, 1), new Pen(Color.RoyalBlue, 1), new Pen(Color.Red, 1), 
                      new Pen(Color.Orange, 1), new Pen(Color.Violet, 1), new Pen(Color.Brown, 1), new Pen(Color.SkyBlue, 1) };

            Int32 width = this.scopeBox.Width;
            // Legend text starts at the right margin, inside the area beyond the plot.
            Int32 textXdis = width - this.m_xDisLeft;
            Int32 textYdis = 4;
            Int32 textYlen = 15;
            String message = "0";
            SolidBrush myBrush = new SolidBrush(Color.White);
            Int32 fSize = 10;

            // Text grows with the plot width but never below 10 points. Example: m_mScale 1.6
            // gives size 16 with 24 px row spacing; m_mScale 0.5 stays at 10 and 15 px.
            if (fSize * (float)m_mScale < 10)
            {
                fSize = 10;
                textYlen = 15;
            }
            else
            {
                fSize = (int)(fSize * (float)m_mScale);
                textYlen = (int)(15 * (float)m_mScale);
            }
            Font f = new Font("宋体", fSize);

            // Each legend row is moved down by textYlen, so "#0" sits at y = 4 and "#1" at y = 4 +
            // textYlen.
            for (i = 0; i < m_totalAxisNum; i++)
            {
                message = "#" + i.ToString();
                switch (i)
                {
                    case 0:
                        {
                            myBrush.Color = Color.White;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 1:
                        {
                            myBrush.Color = Color.LimeGreen;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 2:
                        {
                            myBrush.Color = Color.RoyalBlue;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 3:
                        {
                            myBrush.Color = Color.Red;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 4:
                        {
                            myBrush.Color = Color.Orange;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 5:
                        {
                            myBrush.Color = Color.Violet;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 6:
                        {
                            myBrush.Color = Color.Brown;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    case 7:
                        {
                            myBrush.Color = Color.SkyBlue;
                            graphic.DrawString(message, f, myBrush, textXdis, textYdis + i * textYlen);
                            break;
                        }
                    default:
                        break;
                }
            }


            PointF drawOrgPt = new PointF();
            PointF currentLoc = new PointF();
            PointF currentMsg = new PointF();
            drawOrgPt = this.m_drawOrgPt;

            // Samples are interleaved: sample i belongs to axis i % m_totalAxisNum, so with two
            // axes samples 0, 2, 4 are axis 0 and 1, 3, 5 are axis 1.
            for (i = 0; i < m_timeData.Count; i++)
            {
                // Every case runs the same steps for its own index: a segment from that axis's
                // previous point to the new one.
                Int32 index = i % (int)m_totalAxisNum;

                switch (index)
                {
                    case 0:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            // The previous point starts at (0, 0), so each axis's first segment
                            // begins at the origin. Example: origin (50, 380), scales 0.25 and
                            // 0.09, sample 400 ms at 2000 pulse/s ends at (150, 200).
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            // Screen Y grows downward, so speed is subtracted from the origin's Y
                            // to plot higher speeds higher up.
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            // The previous point is stored even when the axis is not drawn, so the
                            // arrays stay in step with the samples.
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];

                            break;
                        }
                    case 1:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];
                            break;
                        }
                    case 2:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];

                            break;
                        }
                    case 3:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];

                            break;
                        }
                    case 4:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];

                            break;
                        }
                    case 5:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];

                            break;
                        }
                    case 6:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];

                            break;
                        }
                    case 7:
                        {
                            time[index] = m_timeData[i];
                            speed[index] = m_speedData[i];
                            currentLoc.X = drawOrgPt.X + (System.Single)(oldTime[index] * this.m_xScale);
                            currentLoc.Y = drawOrgPt.Y - (System.Single)(yOldLoc[index] * this.m_yScale);
                            currentMsg.X = drawOrgPt.X + (System.Single)(time[index] * this.m_xScale);
                            currentMsg.Y = drawOrgPt.Y - (System.Single)(speed[index] * this.m_yScale);
                            if (selectOrNot[index] == 1)
                            {
                                graphic.DrawLine(penList[index], currentLoc, currentMsg);
                            }
                            oldTime[index] = m_timeData[i];
                            yOldLoc[index] = m_speedData[i];
                            break;
                        }
                    default:
                        break;

                }
            }
        }

        /// <summary>
        /// Draws the axes, dashed vertical grid lines every 500 ms and horizontal ones every 500
        /// pulse/s, each labelled, keeping at least m_minDis pixels between labelled lines.
        /// </summary>
        private void drawEdgePic(Graphics graphic)
        {
            Double timeOfone = 50.0;
            Double speedOfone = 50.0;
            Double flag = 0;
            Double flagCounter = 0.0;
            PointF orgPoint = new PointF();
            PointF ptBegin = new PointF(), ptEnd = new PointF();
            orgPoint = this.m_drawOrgPt;

            Int32 numberC = 0;
            Double zeroNumber = 0;
            Double zeroLoc = 0;
            String message = "0";
            Font drawFont = new Font("宋体", 9);
            SolidBrush textBrush = new SolidBrush(Color.White);
            SolidBrush numberBrush = new SolidBrush(Color.Yellow);
            Pen drawPen = new Pen(Color.White, 1);
            float[] dashValue = { 2, 3 };
            drawPen.DashPattern = dashValue;
            graphic.SmoothingMode = SmoothingMode.AntiAlias;

            Single timeEdge = 0;
            Single speedEdge = 0;

            // Axes are drawn first and drawn again at the end of the method, so the red lines end
            // up above any dashed grid line that falls on them.
            graphic.DrawLine(mypen, new PointF(orgPoint.X, (Single)this.m_duPageBottom - speedEdge), new PointF(orgPoint.X, (Single)this.m_duPageTop - speedEdge));
            graphic.DrawLine(mypen, new PointF((Single)this.m_duPageLeft - timeEdge, orgPoint.Y), new PointF((Single)(this.m_duPageRight) - timeEdge, orgPoint.Y));

            Int32 numS = 500;
            Int32 numSs = 500;
            graphic.DrawString("T/ms", drawFont, textBrush, (Single)(this.m_duPageRight + 20) - timeEdge, orgPoint.Y + 5);

            // Pixel width of one 500 ms step; with 0.25 px per ms this is 125 px.
            timeOfone = (numS * (Double)this.m_xScale);
            graphic.DrawString("pulse/s", drawFont, textBrush, orgPoint.X - 50, 5 - speedEdge);

            speedOfone = (numSs * (Double)this.m_yScale);

            zeroNumber = 0;
            numberC = 0;
            zeroLoc = orgPoint.X;
            flag = orgPoint.Y;
            ptEnd.Y = (Single)(this.m_duPageBottom) - speedEdge;
            ptBegin.Y = (Single)(this.m_duPageTop) - speedEdge;
            // Starting the gap counter at the minimum makes the line at the origin always drawn
            // and labelled.
            zeroNumber = m_minDis;
            // Walks right from the origin one step at a time, but draws only once the accumulated
            // gap reaches m_minDis. Example: with 20 px steps, lines at 0 and 60 px are drawn,
            // labelled 0 and 1500, and the 20 and 40 px steps are skipped.
            while (zeroLoc <= (Single)(this.m_duPageRight) - timeEdge)
            {
                ptBegin.X = (Single)zeroLoc;
                ptEnd.X = ptBegin.X;
                if (zeroNumber >= m_minDis)
                {
                    graphic.DrawLine(drawPen, ptBegin, ptEnd);
                    // numberC counts steps, including skipped ones, so each label is still the
                    // true time at that position.
                    message = (System.Convert.ToInt32(numberC * numS)).ToString();
                    if (numberC == 0)
                    {
                        // The zero label is moved left by less than the others, since it is
                        // shorter.
                        graphic.DrawString(message, drawFont, numberBrush, ptBegin.X - 10, orgPoint.Y + 5);
                    }
                    else
                    {
                        graphic.DrawString(message, drawFont, numberBrush, ptBegin.X - 20, orgPoint.Y + 5);
                    }
                    zeroNumber = 0;
                }
                zeroLoc = zeroLoc + timeOfone;
                zeroNumber = zeroNumber + timeOfone;
                numberC = numberC + 1;
            }

            numberC = 0;
            zeroNumber = 0;
            zeroLoc = orgPoint.X;
            flag = orgPoint.Y;
            ptEnd.Y = (Single)(this.m_duPageBottom) - speedEdge;
            ptBegin.Y = (Single)(this.m_duPageTop) - speedEdge;
            zeroNumber = m_minDis;
            // Walks left from the origin with negative labels; because the origin is set to the
            // left edge on each paint, this redraws only the zero line before the walk passes the
            // edge.
            while (zeroLoc >= (Single)(this.m_duPageLeft) - timeEdge)
            {
                ptBegin.X = (Single)zeroLoc;
                ptEnd.X = ptBegin.X;
                if (zeroNumber >= m_minDis)
                {
                    graphic.DrawLine(drawPen, ptBegin, ptEnd);
                    message = (System.Convert.ToInt32(numberC * numS)).ToString();
                    if (numberC == 0)
                    {
                        graphic.DrawString(message, drawFont, numberBrush, ptBegin.X - 10, orgPoint.Y + 5);
                    }
                    else
                    {
                        graphic.DrawString(message, drawFont, numberBrush, ptBegin.X - 20, orgPoint.Y + 5);
                    }
                    zeroNumber = 0;
                }
                zeroLoc = zeroLoc - timeOfone;
                zeroNumber = zeroNumber + timeOfone;
                numberC = numberC - 1;
            }

            numberC = 0;
            zeroNumber = 0;
            zeroLoc = orgPoint.X;
            flag = orgPoint.Y;
            ptBegin.X = (Single)(this.m_duPageLeft) - timeEdge;
            ptEnd.X = (Single)(this.m_duPageRight) - timeEdge;
            zeroNumber = m_minDis;
            // Walks upward from the origin; the speedOfone > 0 guard stops a loop that would never
            // move. The zero line is skipped because the time axis lies there.
            while (speedOfone > 0 && flag >= (Single)(this.m_duPageTop) - speedEdge)
            {
                ptBegin.Y = (Single)flag;
                ptEnd.Y = ptBegin.Y;
                if (numberC != 0)
                {
                    if (zeroNumber >= m_minDis)
                    {
                        graphic.DrawLine(drawPen, ptBegin, ptEnd);
                        Int32 interger = System.Convert.ToInt32(numberC * numSs);
                        message = interger.ToString();
                        // Speed labels sit 40 px left of the vertical axis, in the left margin.
                        graphic.DrawString(message, drawFont, numberBrush, orgPoint.X - 40, ptBegin.Y);
                        zeroNumber = 0;
                    }
                }
                // Moving up the screen means a smaller Y, so each step subtracts.
                flag = flag - speedOfone;
                zeroNumber = zeroNumber + speedOfone;
                numberC = numberC + 1;
            }
            numberC = 0;
            zeroNumber = 0;
            zeroLoc = orgPoint.X;
            flag = orgPoint.Y;
            ptBegin.X = (Single)(this.m_duPageLeft) - timeEdge;
            ptEnd.X = (Single)(this.m_duPageRight) - timeEdge;
            zeroNumber = m_minDis;
            // Walks downward with negative labels; with the origin at the bottom edge, the first
            // step is skipped as zero and the next one is already past the bottom, so nothing is
            // drawn.
            while (speedOfone > 0 && flag <= (Single)(this.m_duPageBottom) - speedEdge)
            {
                ptBegin.Y = (Single)flag;
                ptEnd.Y = ptBegin.Y;
                if (numberC != 0)
                {
                    if (zeroNumber >= m_minDis)
                    {
                        graphic.DrawLine(drawPen, ptBegin, ptEnd);
                        message = (System.Convert.ToInt32(numberC * numSs)).ToString();
                        graphic.DrawString(message, drawFont, numberBrush, orgPoint.X - 40, ptBegin.Y);
                        zeroNumber = 0;
                    }
                }
                flag = flag + speedOfone;
                zeroNumber = zeroNumber + speedOfone;
                numberC = numberC - 1;
            }
            graphic.DrawLine(mypen, new PointF(orgPoint.X, (Single)this.m_duPageBottom - speedEdge), new PointF(orgPoint.X, (Single)this.m_duPageTop - speedEdge));
            graphic.DrawLine(mypen, new PointF((Single)this.m_duPageLeft - timeEdge, orgPoint.Y), new PointF((Single)(this.m_duPageRight) - timeEdge, orgPoint.Y));
        }

        /// <summary>
        /// Only invalidates; all drawing happens in scopeBox_Paint.
        /// </summary>
        private void workTimer_Tick(System.Object sender, System.EventArgs e)
        {
            this.scopeBox.Invalidate();
        }

        /// <summary>
        /// Keeps the plot rectangle and the bitmap size in step with the docked box, then requests
        /// a repaint at the new size.
        /// </summary>
        private void scopeBox_Resize(System.Object sender, System.EventArgs e)
        {
            this.m_nPageWidth = this.scopeBox.Width;
            this.m_nPageHeight = this.scopeBox.Height;

            this.m_duPageWidth = this.m_nPageWidth - 2 * this.m_xDisLeft;
            this.m_duPageHeight = this.m_nPageHeight - 2 * this.m_yDisLeft;

            this.m_duPageLeft = this.m_xDisLeft;
            this.m_duPageBottom = this.m_nPageHeight - this.m_yDisLeft;
            this.m_duPageTop = this.m_yDisLeft;
            this.m_duPageRight = this.m_nPageWidth - this.m_xDisLeft;

            this.scopeBox.Invalidate();
        }

        /// <summary>
        /// The item does not check itself on click, so the handler flips Checked and mirrors it
        /// into TopMost.
        /// </summary>
        private void alwaysShow_Click(System.Object sender, System.EventArgs e)
        {
            this.alwaysShow.Checked = !this.alwaysShow.Checked;

            if (this.alwaysShow.Checked)
            {
                this.TopMost = true;
            }else
            {
                this.TopMost = false;
            }
        }

        /// <summary>
        /// Owns the timer and the context menu, which are created with it, so disposing it stops
        /// and frees both.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        
        /// <summary>
        /// Creates the black picture box that fills the form, the repaint timer and the right-click
        /// menu, and wires the Paint, Resize, Tick, Click, Load and FormClosed handlers used above.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(scopeST));

            this.scopeBox = new System.Windows.Forms.PictureBox();
            this.workTimer = new System.Windows.Forms.Timer(this.components);
            this.rightClickMenu = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.alwaysShow = new System.Windows.Forms.ToolStripMenuItem();
            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).BeginInit();
            this.rightClickMenu.SuspendLayout();
            this.SuspendLayout();

            this.scopeBox.BackColor = System.Drawing.Color.Black;
            this.scopeBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.scopeBox.Cursor = System.Windows.Forms.Cursors.Cross;
            this.scopeBox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.scopeBox.Location = new System.Drawing.Point(0, 0);
            this.scopeBox.Name = "scopeBox";
            this.scopeBox.Size = new System.Drawing.Size(182, 166);
            this.scopeBox.TabIndex = 0;
            this.scopeBox.TabStop = false;
            this.scopeBox.Paint += new System.Windows.Forms.PaintEventHandler(this.scopeBox_Paint);
            this.scopeBox.Resize += new System.EventHandler(this.scopeBox_Resize);

            this.workTimer.Tick += new System.EventHandler(this.workTimer_Tick);


            this.rightClickMenu.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.alwaysShow});
            this.rightClickMenu.Name = "rightClickMenu";
            this.rightClickMenu.Size = new System.Drawing.Size(153, 48);

            this.alwaysShow.Checked = true;
            this.alwaysShow.CheckState = System.Windows.Forms.CheckState.Checked;
            this.alwaysShow.Name = "alwaysShow";
            this.alwaysShow.Size = new System.Drawing.Size(152, 22);
            this.alwaysShow.Text = "Always above";
            this.alwaysShow.Click += new System.EventHandler(this.alwaysShow_Click);

            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(182, 166);
            this.ContextMenuStrip = this.rightClickMenu;
            this.Controls.Add(this.scopeBox);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "scopeST";
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "速度-时间曲线";
            this.TopMost = true;
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.scopeST_FormClosed);
            this.Load += new System.EventHandler(this.scopeST_Load);

            ((System.ComponentModel.ISupportInitialize)(this.scopeBox)).EndInit();
            this.rightClickMenu.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        /// <summary>
        /// Disposes the component container when called from Dispose; the picture box is a child
        /// control and is disposed by the base form.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( disposing )
            {
                // Null when InitializeComponent has not run.
                if( components != null )
                    components.Dispose();
            }
            base.Dispose( disposing );
        }
    
        /// <summary>
        /// Drawing surface; its size defines m_nPageWidth and m_nPageHeight.
        /// </summary>
        private System.Windows.Forms.PictureBox scopeBox;
        /// <summary>
        /// Drives repaints; started in scopeST_Load.
        /// </summary>
        private System.Windows.Forms.Timer workTimer;
        private System.Windows.Forms.ContextMenuStrip rightClickMenu;
        /// <summary>
        /// Checked state mirrors the form's TopMost setting.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem alwaysShow;
    }
}
