// 代替运动控制卡厂商函数库中的 PVT 轨迹计算类（PVT 预览用）：由 PT/PVT 表算出轨迹，
// get_PvtTable 在给定时间范围内均匀取样，填写时间、位置、速度、加速度四个数组。计算与仿真卡的 PVT 运动共用 PvtMath。
using System;

namespace FenroFen
{
    public static class PVT
    {
        static double[][] table = { new double[0], new double[0], null };

        /// <summary>PT 表：时间、位置都是相对上一点的增量（第一点为起点）</summary>
        public static void PtTable(uint count, uint[] time, int[] pos)
        {
            int n = (int)Math.Min(count, Math.Min(time.Length, pos.Length));
            double[] t = new double[n], p = new double[n];
            for (int i = 0; i < n; i++) { t[i] = (i > 0 ? t[i - 1] : 0) + time[i]; p[i] = (i > 0 ? p[i - 1] : 0) + pos[i]; }
            table = new[] { t, p, null };
        }

        /// <summary>PVT 表：各点的时间、位置、速度</summary>
        public static void PvtTable(uint count, uint[] time, int[] pos, double[] vel)
        {
            double[][] tp = Abs(count, time, pos);
            table = new[] { tp[0], tp[1], SimCard.Take(vel, tp[0].Length) };
        }

        /// <summary>PVT 表：起点速度 velBegin、终点速度 velEnd，中间点速度由相邻点算出</summary>
        public static void PvtTableComplete(ushort count, uint[] time, int[] pos, double velBegin, double velEnd)
        {
            double[][] tp = Abs(count, time, pos);
            table = new[] { tp[0], tp[1], PvtMath.Speeds(tp[0], tp[1], velBegin, velEnd, null) };
        }

        /// <summary>PVT 表：中间点速度为相邻点平均速度的 percent[i]%，起点、终点速度为 0</summary>
        public static void PvtTablePercent(uint count, uint[] time, int[] pos, double[] percent)
        {
            double[][] tp = Abs(count, time, pos);
            table = new[] { tp[0], tp[1], PvtMath.Speeds(tp[0], tp[1], 0, 0, percent) };
        }

        /// <summary>在 [minTime, maxTime] 内均匀取 count 个样本；mode 1 按 PT 表（段内匀速），其余按 PVT 表</summary>
        public static void get_PvtTable(uint count, uint minTime, uint maxTime, double[] time, double[] pos, double[] vel, double[] acc, int mode)
        {
            double[][] tbl = mode == 1 ? new[] { table[0], table[1], null } : table;
            if (tbl[2] == null && mode != 1) tbl = new[] { table[0], table[1], PvtMath.Speeds(table[0], table[1], 0, 0, null) };
            for (int i = 0; i < count && i < time.Length; i++)
            {
                double t = count > 1 ? minTime + (maxTime - (double)minTime) * i / (count - 1) : minTime;
                double[] r = PvtMath.Eval(tbl, t);
                time[i] = t; pos[i] = r[0]; vel[i] = r[1]; acc[i] = r[2];
            }
        }

        static double[][] Abs(uint count, uint[] time, int[] pos)
        {
            int n = (int)Math.Min(count, Math.Min(time.Length, pos.Length));
            double[] t = new double[n], p = new double[n];
            for (int i = 0; i < n; i++) { t[i] = time[i]; p[i] = pos[i]; }
            return new[] { t, p };
        }
    }
}
