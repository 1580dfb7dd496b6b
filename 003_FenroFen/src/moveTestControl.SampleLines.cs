/*
 * Draws sample curves for up to eight axes onto a Graphics surface. The axes to show come from the
 * configuration table m_table, and the quantities to plot come from m_darwType. drawSampleLines
 * first reads the axis count and a per-axis show flag from m_table. It then walks the sample lists
 * m_timeData, m_posData, m_speedData and m_accData, in which sample i belongs to axis i %
 * m_totalAxisNum. Modes 0 to 3 join each axis's last point to its current one, plotting speed over
 * time, position over time, thinned acceleration over time, or speed over position; mode 4 plots
 * two shown axes against each other. Every point is an offset from m_drawOrgPt, scaled by m_xScale
 * and m_yScale, with larger values drawn higher.
 */
using System;
using System.Drawing.Printing;
using System.Drawing;
using System.Data;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {

        /// <summary>
        /// Reads m_table, then draws into graphic for the current m_darwType; any other m_darwType
        /// value draws nothing after the table is read. moveType only chooses which 配置类型 rows hold
        /// the show flags: "7" when moveType is 1, "5" for any other value. No field is written and
        /// the per-axis working arrays are locals, so each call redraws from the first sample.
        /// </summary>
        private void drawSampleLines(Graphics graphic, int moveType)
        {
            // maxAxisNum starts at 2 and bounds how many show flags are read below; paras holds
            // one flag per axis index, where 1 means draw that axis and any other value hides it.
            int maxAxisNum = 2,paraSetTmp,axisNumTmp;
            int[] paras = new int[32];
            // Every flag starts at 0, so an axis with no matching row in m_table stays hidden.
            for(paraSetTmp = 0;paraSetTmp < 32;paraSetTmp++)
            paras[paraSetTmp] = 0;
            int paraSet = 0;
            string setType,paraType,strTmp,axisNumStr,axisUsedStr;
            // Rows whose 配置类型 is "0" carry the axis count in 轴数. If several such rows exist the
            // last one read wins, and a count below 2 is raised to 2. Int32.Parse throws
            // FormatException if that cell is not an integer.
            if(m_table.Rows.Count > 0)
            {
                foreach(DataRow r in m_table.Rows)
                {
                    // Config types are compared as text, so only the exact string "0" matches
                    // here; a value such as " 0" would not.
                    setType = (r["配置类型"].ToString());
                    if(setType == "0") {
                        axisNumStr = r["轴数"].ToString();
                        maxAxisNum = Int32.Parse(axisNumStr);
                        if (maxAxisNum < 2) maxAxisNum = 2;
                    }
                }
            }
            // The show flags are read from 配置类型 "5" by default and from "7" when moveType is 1, so
            // each move type reads its own set of rows.
            string xAxisStr = "5";
            if(moveType == 1) xAxisStr = "7";    
            /*根据用户选择，用数组存储，若为１则曲线显示（１～８）轴对应的曲线，具体显示那几条曲线需用户在测试界面对轴选择*/
            for(paraSet = 1;paraSet <= maxAxisNum;paraSet++)
            {
                // For each axis number from 1 to maxAxisNum, every row is scanned for a 运动轴选择
                // entry with that number, so the table is read maxAxisNum times. 轴数 is parsed on
                // every row before the match test, so a non-integer cell in any row throws, not
                // only in matching ones.
                if(m_table.Rows.Count > 0)
                {
                    foreach(DataRow r in m_table.Rows)
                    {
                        setType = (r["配置类型"].ToString());
                        paraType = (r["配置项"].ToString());
                        axisNumStr = (r["轴数"].ToString());
                        axisUsedStr = (r["配置值"].ToString());
                        axisNumTmp = Int32.Parse(axisNumStr);
                        // All three tests must hold; a row for the other move type or another
                        // config item is ignored even when its 轴数 matches.
                        if(setType == xAxisStr && paraType == "运动轴选择" && axisNumTmp == paraSet)
                        {
                            // 配置值 "1" shows the axis and "0" hides it; any other value leaves the
                            // flag as it was, and with duplicate rows the last one read wins.
                            if(axisUsedStr == "1")
                            {
                                // Axis numbers in the table start at 1 while paras starts at 0, so
                                // axis number 3 sets paras[2].
                                paras[paraSet - 1] = 1;
                            }
                            if(axisUsedStr == "0")
                            {
                                paras[paraSet - 1] = 0;
                            }
                        }
                    }
                }
            }
            // One slot per axis index. The x-prefixed arrays take the current sample and the
            // y-prefixed ones keep the last point drawn, except in mode 0, where xPosition1 keeps
            // the previous time and ySpeed1 the previous speed. All start at 0, so in modes 0 to 2
            // the first segment of each axis starts at the origin.
            double[] xTime1 = new double[m_totalAxisNum];
            double[] yTime1 = new double[m_totalAxisNum];
            double[] xPosition1 = new double[m_totalAxisNum];
            double[] yPosition1 = new double[m_totalAxisNum];
            double[] xSpeed1 = new double[m_totalAxisNum];
            double[] ySpeed1 = new double[m_totalAxisNum];
            double[] xAccSpeed1 = new double[m_totalAxisNum];
            double[] yAccSpeed1 = new double[m_totalAxisNum];
            int j;
            double nextPosX = 0.0,tmpPos1 = 0.0,tmpPos2 = 0.0,nextPosY = 0.0,tmpSpeed2 = 0.0,tmpAcc1 = 0.0,tmpAcc2 = 0.0;
            for(j = 0;j < m_totalAxisNum;j++)
            {
                xTime1[j]  = 0.0;
                yTime1[j]  = 0.0;
                xPosition1[j]  = 0.0;
                yPosition1[j]  = 0.0;
                xSpeed1[j]  = 0.0;
                ySpeed1[j]  = 0.0;
                xAccSpeed1[j]  = 0.0;
                yAccSpeed1[j]  = 0.0;
            }
            //设置画笔颜色以及线条粗细
            Pen myPen1 = new Pen( Color.White, 1.0f );
            // Pen n is used for the axis at index n - 1 in every switch below. Axes 0 to 7
            // therefore get white, green, blue, red, orange, violet, brown and sky blue, and mode
            // 4 uses only the white pen.
            Pen myPen2 = new Pen( Color.Green, 1.0f );
            Pen myPen3 = new Pen( Color.Blue, 1.0f );
            Pen myPen4 = new Pen( Color.Red, 1.0f );
            Pen myPen5 = new Pen( Color.Orange, 1.0f );
            Pen myPen6 = new Pen( Color.Violet, 1.0f );
            Pen myPen7 = new Pen( Color.Brown, 1.0f );
            Pen myPen8 = new Pen( Color.SkyBlue, 1.0f );
            
            // drawPt1 receives a copy of m_drawOrgPt, since PointF is a struct, and is never
            // changed, so every point is the origin plus a value times a scale. drawPt2 is the
            // start of each segment and drawPt3 its end.
            PointF drawPt1 = new PointF();
            PointF drawPt2 = new PointF();
            PointF drawPt3 = new PointF();
            drawPt1 = m_drawOrgPt;
            //绘制轨迹图
            if(m_darwType == 0)
            {
                // Mode 0 plots speed over time. Samples are interleaved by axis: with
                // m_totalAxisNum = 2, indices 0, 2 and 4 belong to axis 0 and 1, 3 and 5 to axis
                // 1. m_speedData is read at every index of m_timeData, so it needs at least as
                // many entries; with no samples nothing is drawn.
                for(int i = 0;i < m_timeData.Count;i++ )
                {
                    // An axis index of 8 or more matches no case, so its samples are skipped
                    // entirely.
                    int iTmp = i % m_totalAxisNum;
                    switch(iTmp)
                    {
                        case 0:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        // Example: with origin (50, 200), m_xScale 2, m_yScale 0.5, previous point
                        // (time 10, speed 40) and current (time 20, speed 60), the segment runs
                        // from (70, 180) to (90, 170). Subtracting from Y puts larger speeds
                        // higher on screen.
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        // The flag only gates drawing; the previous point below is still advanced
                        // for a hidden axis.
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen1,drawPt2,drawPt3);
                        // The current sample becomes the previous point only after drawPt2 has
                        // been built from the old values, so this step must stay after the point
                        // setup.
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        // Cases 1 to 7 repeat case 0 and differ only in the pen.
                        case 1:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen2,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        case 2:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen3,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        case 3:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen4,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        case 4:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen5,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        case 5:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen6,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        case 6:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen7,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                        case 7:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        if(paras[iTmp] == 1)
                            graphic.DrawLine(myPen8,drawPt2,drawPt3);
                        xPosition1[iTmp] = (double)(m_timeData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        break;
                    }
                }
            }

            /*点表显示*/
            if(m_darwType == 1)
            {
                // Mode 1 plots position over time from m_posData, joined per axis as in mode 0;
                // yTime1 and yPosition1 keep the previous point.
                for(int i = 0;i < m_timeData.Count;i++ )
                {
                    int iTmp = i % m_totalAxisNum;
                    switch(iTmp)
                    {
                        case 0:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        // The previous point is saved before the flag test because continue skips
                        // the rest of this loop iteration, so a hidden axis still advances.
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;//当前图像中不显示该轴的曲线就继续下一轴
                        graphic.DrawLine(myPen1,drawPt2,drawPt3);
                        break;
                        // Cases 1 to 7 match case 0 apart from the pen.
                        case 1:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen2,drawPt2,drawPt3);
                        break;
                        case 2:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen3,drawPt2,drawPt3);
                        break;
                        case 3:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen4,drawPt2,drawPt3);
                        break;
                        case 4:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen5,drawPt2,drawPt3);
                        break;
                        case 5:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen6,drawPt2,drawPt3);
                        break;
                        case 6:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yPosition1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xPosition1[iTmp] * m_yScale);
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen7,drawPt2,drawPt3);
                        break;
                        case 7:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = drawPt1.Y - (float)yPosition1[iTmp] * m_yScale;
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = drawPt1.Y - (float)xPosition1[iTmp] * m_yScale;
                        yTime1[iTmp] = (double)(m_timeData[i]);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen8,drawPt2,drawPt3);
                        break;
                    }
                }
            }

            /*加速度绘制*/
            if(m_darwType == 2)
            {
                // Mode 2 plots acceleration over time, thinned. A segment is drawn, and the
                // previous point moved, only when the current sample is more than limitValue after
                // the last kept one. Example for one axis with times 0, 4, 8, 12, 16 and 24: the
                // samples at 0, 4 and 8 are skipped. The sample at 12 draws from the origin (time
                // 0, acceleration 0) to (12, a), 16 is skipped, and 24 draws from 12 to 24.
                double limitValue = 10;
                for(int i = 0;i < m_timeData.Count;i++ )
                {
                    int iTmp = i % m_totalAxisNum;
                    switch(iTmp)
                    {
                        case 0:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        // Both points are built for every sample but are used only when the gap
                        // test below passes.
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = drawPt1.Y - (float)yAccSpeed1[iTmp] * m_yScale;
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = drawPt1.Y - (float)xAccSpeed1[iTmp] * m_yScale;
                        // The comparison is strict, so a gap of exactly 10 does not draw. A time
                        // that goes backwards gives a negative gap and is skipped until a later
                        // time passes the last kept one by more than 10.
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            // The previous point has already moved, so continue for a hidden axis
                            // keeps its thinning in step with a shown one.
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen1,drawPt2,drawPt3);
                        }
                        break;
                        // Cases 1 to 7 repeat case 0 with a different pen.
                        case 1:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen2,drawPt2,drawPt3);
                        }
                        break;
                        case 2:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen3,drawPt2,drawPt3);
                        }
                        break;
                        case 3:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen4,drawPt2,drawPt3);
                        }
                        break;
                        case 4:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen5,drawPt2,drawPt3);
                        }
                        break;
                        case 5:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen6,drawPt2,drawPt3);
                        }
                        break;
                        case 6:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if(((xTime1[iTmp] - yTime1[iTmp]) > limitValue))
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen7,drawPt2,drawPt3);
                        }
                        break;
                        case 7:
                        xTime1[iTmp] = (double)(m_timeData[i]);
                        xAccSpeed1[iTmp] = (double)(m_accData[i]);
                        drawPt2.X = drawPt1.X + (float)yTime1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - yAccSpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xTime1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xAccSpeed1[iTmp] * m_yScale);
                        if((xTime1[iTmp] - yTime1[iTmp]) > limitValue)
                        {
                            yTime1[iTmp] = (double)(m_timeData[i]);
                            yAccSpeed1[iTmp] = (double)(m_accData[i]);
                            if(paras[iTmp] != 1) continue;
                            graphic.DrawLine(myPen8,drawPt2,drawPt3);
                        }
                        break;
                    }
                }
            }
            /*圆弧插补*/
            if(m_darwType == 3)
            {
                // Mode 3 plots speed over position. The previous point of each axis is seeded from
                // the first row, indices 0 to m_totalAxisNum - 1, so each axis's first segment has
                // zero length and its curve starts at the first sample rather than the origin.
                // This seeding reads both lists at every index below m_totalAxisNum, so they need
                // that many entries whenever m_timeData has any; with no samples the method
                // returns at once.
                if(m_timeData.Count > 0){
                    for(j = 0;j < m_totalAxisNum;j++)
                    {
                        yPosition1[j] = (double)(m_posData[j]);
                        ySpeed1[j] = (double)(m_speedData[j]);
                    }
                }else return ;
                // m_timeData only bounds the loop here; time is not plotted, so m_posData and
                // m_speedData need at least as many entries.
                for(int i = 0;i < m_timeData.Count;i++ )
                {
                    int iTmp = i % m_totalAxisNum;
                    switch(iTmp)
                    {
                        case 0:
                        // X comes from position and Y from speed; the previous pair is replaced
                        // only after the segment has been built, as in the other modes.
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen1,drawPt2,drawPt3);
                        break;
                        // Cases 1 to 7 differ from case 0 only in the pen.
                        case 1:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen2,drawPt2,drawPt3);
                        break;
                        case 2:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen3,drawPt2,drawPt3);
                        break;
                        case 3:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen4,drawPt2,drawPt3);
                        break;
                        case 4:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen5,drawPt2,drawPt3);
                        break;
                        case 5:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen6,drawPt2,drawPt3);
                        break;
                        case 6:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen7,drawPt2,drawPt3);
                        break;
                        case 7:
                        xPosition1[iTmp] = (double)(m_posData[i]);
                        xSpeed1[iTmp] = (double)(m_speedData[i]);
                        drawPt2.X = drawPt1.X + (float)yPosition1[iTmp] * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - ySpeed1[iTmp] * m_yScale);
                        drawPt3.X = drawPt1.X + (float)xPosition1[iTmp] * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - xSpeed1[iTmp] * m_yScale);
                        yPosition1[iTmp] = (double)(m_posData[i]);
                        ySpeed1[iTmp] = (double)(m_speedData[i]);
                        if(paras[iTmp] != 1) continue;
                        graphic.DrawLine(myPen8,drawPt2,drawPt3);
                        break;
                    }
                }
            }
            /*正弦插补绘制*/
            if(m_darwType == 4)
            {
                // Mode 4 plots one axis's position against another's. The first two axes whose
                // flag is 1, in index order, supply X and Y. If fewer than two are shown, the
                // unfilled slots of axisSelected stay 0, so axis 0 is used for each missing one.
                int[] axisSelected = new int[2];
                int axisCount = 0;
                for(j = 0;j < m_totalAxisNum;j ++)
                {
                    if(paras[j] == 1)
                    {
                        // axisCount above 1 means two axes are already stored, so the scan stops
                        // and writes stay within the two slots of axisSelected.
                        if(axisCount > 1) break;
                        axisSelected[axisCount] = j;
                        axisCount ++;
                    }
                }
                // axisTemp1 drives X and axisTemp2 drives Y. Each back-map length is how far that
                // axis sits from the end of a row: with m_totalAxisNum = 4 and axisTemp1 = 1,
                // first_backMap1Len is 3.
                int axisTemp1 = axisSelected[0];
                int axisTemp2 = axisSelected[1];
                int first_backMap1Len = m_totalAxisNum - axisTemp1;
                int first_backMap2Len = m_totalAxisNum - axisTemp2;
                // With m_timeData.Count not above m_totalAxisNum the method returns without
                // drawing. The starting pair is the two axes' samples in row 0, because axis a's
                // first sample is at index a.
                if(m_timeData.Count > m_totalAxisNum)
                {
                    tmpPos1 = (double)(m_posData[axisTemp1]);
                    tmpPos2 = (double)(m_posData[axisTemp2]);
                }else return ;
                //绘制
                for(int i = 0;i < m_timeData.Count;i++ )
                {
                    // Every segment uses myPen1 whichever axes are chosen, and the flags are not
                    // checked again inside this loop.
                    int iTmp = 0;
                    iTmp = i % m_totalAxisNum;
                    // This fires once per completed row after the first, at i = 2N - 1, 3N - 1 and
                    // so on. For an axis at index a, i + 1 - (N - a) is that axis's sample in the
                    // row just finished. With N = 4, a = 1 and i = 11, it reads index 9, which is
                    // row 2 of axis 1. So each line joins one row's pair of positions to the next
                    // row's pair.
                    if((i >= m_totalAxisNum) && (i % m_totalAxisNum) == m_totalAxisNum - 1)
                    {
                        // With m_totalAxisNum = 4, axisTemp1 = 1 and axisTemp2 = 2, at i = 7 these
                        // reads use indices 5 and 6, the row-1 samples of the two chosen axes.
                        nextPosX = (double)(m_posData[i + 1 - first_backMap1Len]);
                        nextPosY = (double)(m_posData[i + 1 - first_backMap2Len]);
                        // The segment runs from the previous row's pair, with tmpPos1 on X and
                        // tmpPos2 on Y, to this row's pair, scaled from m_drawOrgPt as in the
                        // other modes.
                        drawPt2.X = drawPt1.X + (float)tmpPos1 * m_xScale;
                        drawPt2.Y = (float)(drawPt1.Y - tmpPos2 * m_yScale);
                        drawPt3.X = drawPt1.X + (float)nextPosX * m_xScale;
                        drawPt3.Y = (float)(drawPt1.Y - nextPosY * m_yScale);
                        // The pair just drawn to becomes the start of the next segment, so
                        // consecutive rows form one continuous path.
                        tmpPos1 = (double)(m_posData[i + 1 - first_backMap1Len]);
                        tmpPos2 = (double)(m_posData[i + 1 - first_backMap2Len]);
                        graphic.DrawLine(myPen1,drawPt2,drawPt3);
                    }
                }
            }
        }
    }
}
