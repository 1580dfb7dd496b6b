// 代替运动控制卡的厂商函数库：本文件是 stubs/Cards 中各卡类（LTDMC、Dmc5480、Dmc2410C、DMC1C80、DMC2C80）
// 共用的仿真卡核心，没有真实硬件。运动按墙钟时间以设定的最大速度匀速进行（不模拟加减速）；
// 设置的值被保存并由对应的读取函数读回；原点在位置 0：轴停在 0 时 ORG 有效，轴经过 0 时触发锁存；
// 比较点按队列在越过比较位置时动作到输出位上。返回 0 表示成功。
using System;
using System.Collections.Generic;
using System.Diagnostics;

namespace FenroFen
{
    /// <summary>仿真轴</summary>
    class SimAxis
    {
        public double Pos, Shift, Vel;          // 指令位置、运动中改写位置的偏移、当前速度
        public int EncOff;                       // 编码器 = 指令位置 + EncOff
        public SimMove Mv;                       // 当前运动（null 为停止）
        public bool Hand, LtcOn, LtcOnce, HomeLtcOn, HomeFlag;   // LtcOnce：单次锁存
        public int HomeVal, LtcSrc, HomeSrc;                       // 锁存源：0 指令位置，其余编码器
        public List<int> Latched = new List<int>();
        public int CmdPos { get { return (int)Math.Round(Pos); } }
        public int Enc { get { return CmdPos + EncOff; } }
    }

    /// <summary>运动中的一段：Dur 秒内 F(t) 给出各轴位置；Act 在进入该段时执行一次</summary>
    class SimSeg
    {
        public double Dur, S;
        public Func<double, double[]> F;
        public Action Act;
        public int Mark;
        public bool Done;
        public double[] End { get { return F(Dur); } }
    }

    /// <summary>一次运动（单轴、插补或连续插补列表），由若干段依次组成</summary>
    class SimMove
    {
        public int[] Ax;
        public List<SimSeg> Segs = new List<SimSeg>();
        public double T0;
        public char Kind;                        // 'p' 定长, 'v' 定速, 其余为插补/回零/PVT
        public double Target, Speed, Origin;    // 定长运动的目标、速度、起点
        public bool Rel;                         // 定长运动是否为相对运动
        public int Mark;
        public double Total { get { return Segs.Count == 0 ? 0 : Segs[Segs.Count - 1].S + Segs[Segs.Count - 1].Dur; } }
        public void Add(SimSeg g) { g.S = Total; Segs.Add(g); }
    }

    /// <summary>比较队列</summary>
    class SimCmp
    {
        public bool En;
        public int Src;
        public List<int[]> Pts = new List<int[]>();   // {卡号, 动作, 动作参数(输出位), 轴, 位置, 方向, 轴, 位置, 方向 ...}
        public int Run;
    }

    /// <summary>连续插补列表</summary>
    class SimList
    {
        public int[] Ax;
        public double[] End;
        public SimMove Mv;
        public bool Started;
    }

    /// <summary>一张仿真卡（一个卡系列的全部轴、参数、IO、比较、锁存、PVT 表）</summary>
    class SimCard
    {
        static readonly Stopwatch Clock = Stopwatch.StartNew();
        static readonly Dictionary<string, SimCard> Cards = new Dictionary<string, SimCard>();
        public static double Now { get { return Clock.Elapsed.TotalSeconds; } }

        public static SimCard Of(string name)
        {
            lock (Cards)
            {
                SimCard c;
                if (!Cards.TryGetValue(name, out c)) Cards[name] = c = new SimCard();
                return c;
            }
        }

        readonly List<SimAxis> axes = new List<SimAxis>();
        readonly Dictionary<string, double[]> store = new Dictionary<string, double[]>();
        readonly Dictionary<int, uint> outs = new Dictionary<int, uint>();
        readonly List<SimMove> moves = new List<SimMove>();
        readonly Dictionary<int, SimCmp> cmps = new Dictionary<int, SimCmp>();
        readonly Dictionary<int, double[][]> pvt = new Dictionary<int, double[][]>();
        readonly Dictionary<int, SimList> lists = new Dictionary<int, SimList>();
        readonly Dictionary<int, int[]> crds = new Dictionary<int, int[]>();

        public SimAxis Ax(int i)
        {
            lock (this) { while (axes.Count <= i) axes.Add(new SimAxis()); return axes[i]; }
        }

        // ---------------- 参数保存与读回 ----------------
        public short Set(string key, params double[] v) { lock (this) store[key] = v; return 0; }
        public double[] Get(string key, params double[] def)
        {
            lock (this) { double[] v; return store.TryGetValue(key, out v) ? v : def; }
        }
        public bool Has(string key) { lock (this) return store.ContainsKey(key); }
        public static ushort U(double v) { return (ushort)v; }
        public static int I(double v) { return (int)v; }
        public static uint W(double v) { return (uint)v; }

        // ---------------- IO ----------------
        public short WBit(int card, int bit, int on)
        {
            lock (this)
            {
                int k = card * 64 + bit / 32;
                uint v; outs.TryGetValue(k, out v);
                outs[k] = on != 0 ? v | (1u << (bit % 32)) : v & ~(1u << (bit % 32));
                return 0;
            }
        }
        public int RBit(int card, int bit) { return (int)((RPort(card, bit / 32) >> (bit % 32)) & 1); }
        public short WPort(int card, int port, uint val) { lock (this) outs[card * 64 + port] = val; return 0; }
        public uint RPort(int card, int port) { lock (this) { Tick(); uint v; outs.TryGetValue(card * 64 + port, out v); return v; } }
        public int RIn(int card, int bit) { return 0; }          // 没有接入信号：输入全部为无效
        /// <summary>输出位取反（不推进运动，可在运动段的动作里调用）</summary>
        public short Flip(int card, int bit) { lock (this) return WBit(card, bit, (int)((Port(card, bit / 32) >> (bit % 32)) & 1) ^ 1); }

        // ---------------- 轴状态 ----------------
        public int Pos(int a) { lock (this) { Tick(); return Ax(a).CmdPos; } }
        public int Enc(int a) { lock (this) { Tick(); return Ax(a).Enc; } }
        public double Speed(int a) { lock (this) { Tick(); return Ax(a).Vel; } }
        public short SetPos(int a, int v)
        {
            lock (this) { Tick(); SimAxis x = Ax(a); int e = x.Enc; x.Shift += v - x.Pos; x.Pos = v; x.EncOff = e - v; return 0; }
        }
        public short SetEnc(int a, int v) { lock (this) { Tick(); SimAxis x = Ax(a); x.EncOff = v - x.CmdPos; return 0; } }
        public int Done(int a) { lock (this) { Tick(); SimAxis x = Ax(a); return x.Mv == null && !x.Hand ? 1 : 0; } }
        public int DoneAll(int[] ax)
        {
            lock (this) { Tick(); foreach (int a in ax) if (Ax(a).Mv != null) return 0; return 1; }
        }
        public bool AtOrg(int a) { return Pos(a) == 0; }

        /// <summary>软限位状态：bit0 正软限位, bit1 负软限位（由 key 中保存的 {使能, 源, 动作, 负限, 正限} 计算）</summary>
        public int SoftLimit(int a, string key)
        {
            double[] s = Get(key, 0, 0, 0, 0, 0);
            if (s[0] == 0) return 0;
            int p = s[1] == 0 ? Pos(a) : Enc(a);
            return (p >= s[4] ? 1 : 0) | (p <= s[3] ? 2 : 0);
        }

        // ---------------- 运动 ----------------
        /// <summary>在轴组上开始一个运动（替换这些轴上原有的运动）</summary>
        public SimMove Go(int[] ax, SimMove m)
        {
            lock (this)
            {
                Tick();
                m.Ax = ax;
                m.T0 = Now;
                for (int i = 0; i < ax.Length; i++)
                {
                    SimAxis x = Ax(ax[i]);
                    x.Mv = m; x.Hand = false; x.Shift = 0;
                }
                Prune();
                moves.Add(m);
                return m;
            }
        }
        public SimMove Go(int[] ax, SimSeg g) { SimMove m = new SimMove(); m.Add(g); return Go(ax, m); }

        public double[] Here(int[] ax)
        {
            lock (this) { Tick(); double[] p = new double[ax.Length]; for (int i = 0; i < ax.Length; i++) p[i] = Ax(ax[i]).Pos; return p; }
        }

        /// <summary>单轴定长运动：mode 0 相对，非 0 绝对</summary>
        public short PMove(int a, int dist, int mode, double speed)
        {
            lock (this)
            {
                Tick();
                double s = Ax(a).Pos, t = mode == 0 ? s + dist : dist;
                SimMove m = new SimMove(); m.Kind = 'p'; m.Target = t; m.Speed = speed; m.Origin = s; m.Rel = mode == 0;
                m.Add(Line(new[] { s }, new[] { t }, speed));
                Go(new[] { a }, m);
                return 0;
            }
        }

        /// <summary>单轴定速运动：dir 0 负方向，1 正方向，直到停止</summary>
        public short VMove(int a, int dir, double speed)
        {
            lock (this)
            {
                Tick();
                double s = Ax(a).Pos, v = (dir == 0 ? -1 : 1) * Math.Abs(Pos0(speed));
                SimMove m = new SimMove(); m.Kind = 'v'; m.Speed = v;
                m.Add(new SimSeg { Dur = double.PositiveInfinity, F = t => new[] { s + v * t } });
                Go(new[] { a }, m);
                return 0;
            }
        }

        /// <summary>回原点：以 speed 走向位置 0，停在 0，并把位置与编码器清零</summary>
        public short Home(int a, double speed)
        {
            lock (this)
            {
                Tick();
                SimAxis x = Ax(a);
                SimMove m = new SimMove();
                m.Add(Line(new[] { x.Pos }, new[] { 0.0 }, speed));
                m.Add(new SimSeg { Dur = 0, F = t => new[] { 0.0 }, Act = () => { Move(x, 0); x.EncOff = 0; } });   // 先到原点（锁存），再清零
                Go(new[] { a }, m);
                return 0;
            }
        }

        /// <summary>手轮运动：进入手轮模式（没有手轮，轴不动），直到停止</summary>
        public short HandMove(int a) { lock (this) { Tick(); Stop(a); Ax(a).Hand = true; return 0; } }

        /// <summary>改变正在进行的单轴运动的速度</summary>
        public short ChangeSpeed(int a, double speed)
        {
            lock (this)
            {
                Tick();
                SimMove m = Ax(a).Mv;
                if (m == null || speed == 0) return 0;
                if (m.Kind == 'p') { PMove(a, (int)Math.Round(m.Target), 1, Math.Abs(speed)); Ax(a).Mv.Origin = m.Origin; Ax(a).Mv.Rel = m.Rel; }
                if (m.Kind == 'v') VMove(a, m.Speed < 0 ? 0 : 1, Math.Abs(speed));
                return 0;
            }
        }

        /// <summary>改变正在进行的定长运动的目标：mode 0 相对于运动起点，1 绝对，-1 按该运动自己的方式</summary>
        public short ResetTarget(int a, int dist, int mode)
        {
            lock (this)
            {
                Tick();
                SimMove m = Ax(a).Mv;
                if (m == null || m.Kind != 'p') return 0;
                bool rel = mode < 0 ? m.Rel : mode == 0;
                PMove(a, (int)Math.Round(rel ? m.Origin + dist : dist), 1, m.Speed);
                Ax(a).Mv.Origin = m.Origin; Ax(a).Mv.Rel = m.Rel;
                return 0;
            }
        }

        /// <summary>停止轴（插补中则停止整个插补），手轮模式结束</summary>
        public short Stop(int a)
        {
            lock (this)
            {
                Tick();
                SimAxis x = Ax(a);
                x.Hand = false;
                if (x.Mv != null) End(x.Mv);
                return 0;
            }
        }
        public short StopAll() { lock (this) { Tick(); foreach (SimAxis x in axes) { x.Hand = false; if (x.Mv != null) End(x.Mv); } return 0; } }

        void End(SimMove m)
        {
            moves.Remove(m);
            foreach (int a in m.Ax)
            {
                SimAxis x = Ax(a);
                if (x.Mv != m) continue;
                x.Mv = null; x.Vel = 0; x.Pos = Math.Round(x.Pos);
            }
            foreach (SimList l in lists.Values) if (l.Mv == m) { l.Mv = null; l.End = Array.ConvertAll(l.Ax, a => Ax(a).Pos); }
        }

        /// <summary>去掉已没有任何轴在执行的运动</summary>
        void Prune()
        {
            foreach (SimMove m in moves.ToArray())
                if (Array.TrueForAll(m.Ax, a => Ax(a).Mv != m)) End(m);
        }

        /// <summary>把所有运动推进到当前时刻，并处理锁存与比较</summary>
        void Tick()
        {
            double now = Now;
            foreach (SimMove m in moves.ToArray())
            {
                double t = now - m.T0;
                double[] p = null;
                double[] v = null;
                bool over = true;
                foreach (SimSeg g in m.Segs)
                {
                    if (!g.Done && t >= g.S) { g.Done = true; if (g.Act != null) g.Act(); }
                    if (t >= g.S + g.Dur) continue;
                    if (t < g.S) break;
                    double tl = t - g.S, h = 1e-3;
                    p = g.F(tl);
                    double[] q = tl >= h ? g.F(tl - h) : g.F(tl + h);
                    v = new double[p.Length];
                    for (int i = 0; i < p.Length; i++) v[i] = (tl >= h ? p[i] - q[i] : q[i] - p[i]) / h;
                    m.Mark = g.Mark;
                    over = false;
                    break;
                }
                if (over && m.Segs.Count > 0) p = m.Segs[m.Segs.Count - 1].End;
                for (int i = 0; p != null && i < m.Ax.Length; i++)
                {
                    SimAxis x = Ax(m.Ax[i]);
                    if (x.Mv != m) continue;
                    Move(x, p[i] + x.Shift);
                    x.Vel = over ? 0 : v[i];
                }
                if (over) End(m);
            }
            Compare();
        }

        /// <summary>改变轴位置；经过位置 0（原点）时触发已使能的原点锁存，并触发该轴所在组（每 4 轴共用一个高速锁存输入：
        /// 轴 0-3、4-7 …）的高速锁存：组内每个已使能的轴锁存自己的位置</summary>
        void Move(SimAxis x, double np)
        {
            double op = x.Pos;
            x.Pos = np;
            if (!((op < 0 && np >= 0) || (op > 0 && np <= 0))) return;
            if (x.HomeLtcOn && !x.HomeFlag) { x.HomeFlag = true; x.HomeVal = x.HomeSrc == 0 ? 0 : x.EncOff; }
            for (int g = axes.IndexOf(x) / 4 * 4, i = g; i < g + 4; i++)
            {
                SimAxis y = Ax(i);
                if (y.LtcOn && !(y.LtcOnce && y.Latched.Count > 0)) y.Latched.Add((y == x ? 0 : y.CmdPos) + (y.LtcSrc == 0 ? 0 : y.EncOff));
            }
        }

        // ---------------- 锁存 ----------------
        public void LatchOn(int a, bool on, int src, bool once = false) { lock (this) { Ax(a).LtcOn = on; Ax(a).LtcSrc = src; Ax(a).LtcOnce = once; } }
        public void HomeLatchOn(int a, bool on, int src = 1) { lock (this) { Ax(a).HomeLtcOn = on; Ax(a).HomeSrc = src; } }
        public int LatchCount(int a) { lock (this) { Tick(); return Ax(a).Latched.Count; } }
        public int LatchValue(int a, int i)
        {
            lock (this) { Tick(); List<int> l = Ax(a).Latched; return l.Count == 0 ? 0 : l[Math.Max(0, Math.Min(i, l.Count - 1))]; }
        }
        public short LatchReset(int a) { lock (this) Ax(a).Latched.Clear(); return 0; }
        public int HomeFlag(int a) { lock (this) { Tick(); return Ax(a).HomeFlag ? 1 : 0; } }
        public int HomeValue(int a) { lock (this) { Tick(); return Ax(a).HomeVal; } }
        public short HomeReset(int a) { lock (this) Ax(a).HomeFlag = false; return 0; }

        // ---------------- 比较 ----------------
        SimCmp Cmp(int q) { SimCmp c; if (!cmps.TryGetValue(q, out c)) cmps[q] = c = new SimCmp(); return c; }
        public short CmpConfig(int q, int en, int src) { lock (this) { Cmp(q).En = en != 0; Cmp(q).Src = src; return 0; } }
        public bool CmpEnabled(int q) { lock (this) return Cmp(q).En; }
        public int CmpSource(int q) { lock (this) return Cmp(q).Src; }
        public short CmpClear(int q) { lock (this) { Cmp(q).Pts.Clear(); Cmp(q).Run = 0; return 0; } }
        /// <summary>加一个比较点：card/action/bit 为动作，ax/pos/dir 逐轴给出（dir 1 正向越过，0 负向越过）</summary>
        public short CmpAdd(int q, int card, int action, int bit, int[] ax, int[] pos, int[] dir)
        {
            lock (this)
            {
                int[] p = new int[3 + 3 * ax.Length];
                p[0] = card; p[1] = action; p[2] = bit;
                for (int i = 0; i < ax.Length; i++) { p[3 + 3 * i] = ax[i]; p[4 + 3 * i] = pos[i]; p[5 + 3 * i] = dir[i]; }
                Cmp(q).Pts.Add(p);
                Tick();
                return 0;
            }
        }
        /// <summary>当前比较点在第 k 个轴上的位置（没有剩余点时为 0）</summary>
        public int CmpCurrent(int q, int k) { lock (this) { Tick(); SimCmp c = Cmp(q); return c.Pts.Count == 0 || c.Pts[0].Length <= 4 + 3 * k ? 0 : c.Pts[0][4 + 3 * k]; } }
        public int CmpRunned(int q) { lock (this) { Tick(); return Cmp(q).Run; } }
        public int CmpRemained(int q) { lock (this) { Tick(); return Cmp(q).Pts.Count; } }

        void Compare()
        {
            foreach (SimCmp c in cmps.Values)
            {
                while (c.En && c.Pts.Count > 0)
                {
                    int[] p = c.Pts[0];
                    bool hit = true;
                    for (int i = 3; i + 2 < p.Length; i += 3)
                    {
                        SimAxis x = Ax(p[i]);
                        int v = c.Src == 1 ? x.Enc : x.CmdPos;
                        hit &= p[i + 2] != 0 ? v >= p[i + 1] : v <= p[i + 1];
                    }
                    if (!hit) break;
                    // 动作：1 输出低电平(0)，2 输出高电平(1)，其余为取反
                    if (p[1] == 1 || p[1] == 2) WBit(p[0], p[2], p[1] - 1); else Flip(p[0], p[2]);
                    c.Pts.RemoveAt(0);
                    c.Run++;
                }
            }
        }
        uint Port(int card, int port) { uint v; outs.TryGetValue(card * 64 + port, out v); return v; }

        // ---------------- PVT ----------------
        /// <summary>保存轴的 PVT 表（时间 s、位置、速度）</summary>
        public short PvtSet(int a, double[][] tbl) { lock (this) pvt[a] = tbl; return 0; }
        /// <summary>各轴同时开始按已保存的表运动（位置相对于开始时的位置）</summary>
        public short PvtMove(int[] ax)
        {
            lock (this)
            {
                Tick();
                foreach (int a in ax)
                {
                    double[][] tb;
                    if (!pvt.TryGetValue(a, out tb) || tb[0].Length == 0) continue;
                    double s = Ax(a).Pos, t0 = tb[0][0], p0 = tb[1][0];
                    Go(new[] { a }, new SimSeg { Dur = tb[0][tb[0].Length - 1] - t0, F = t => new[] { s + PvtMath.Eval(tb, t0 + t)[0] - p0 } });
                }
                return 0;
            }
        }

        // ---------------- 插补 ----------------
        public void SetCrd(int crd, int[] ax) { lock (this) crds[crd] = ax; }
        public int[] GetCrd(int crd) { lock (this) { int[] a; return crds.TryGetValue(crd, out a) ? a : new int[0]; } }

        /// <summary>插补开始：posi_mode 0 时把相对量换成绝对位置</summary>
        public double[] Abs(int[] ax, double[] v, int mode)
        {
            double[] s = Here(ax), r = new double[ax.Length];
            for (int i = 0; i < ax.Length; i++) r[i] = (mode == 0 ? s[i] : 0) + v[i];
            return r;
        }

        public static double[] D(int[] v) { return Array.ConvertAll(v, x => (double)x); }
        public static double[] D(double[] v, double k) { return Array.ConvertAll(v, x => x * k); }
        public static double[] Take(double[] v, int n) { double[] r = new double[n]; Array.Copy(v, r, Math.Min(n, v.Length)); return r; }
        public static int[] Take(int[] v, int n) { int[] r = new int[n]; Array.Copy(v, r, Math.Min(n, v.Length)); return r; }
        public static int[] Ints(ushort[] v, int n, int off) { int[] r = new int[n]; for (int i = 0; i < n && i < v.Length; i++) r[i] = v[i] + off; return r; }
        static double Pos0(double v) { return Math.Abs(v) < 1 ? 1 : Math.Abs(v); }

        /// <summary>直线段：从 s 匀速（合成速度 speed）到 e</summary>
        public static SimSeg Line(double[] s, double[] e, double speed)
        {
            double l = 0;
            for (int i = 0; i < s.Length; i++) l += (e[i] - s[i]) * (e[i] - s[i]);
            double dur = Math.Sqrt(l) / Pos0(speed);
            return new SimSeg
            {
                Dur = dur,
                F = t =>
                {
                    if (t >= dur) return (double[])e.Clone();
                    double[] p = new double[s.Length];
                    for (int i = 0; i < s.Length; i++) p[i] = s[i] + (e[i] - s[i]) * t / dur;
                    return p;
                }
            };
        }

        /// <summary>圆心圆弧段（前两轴在平面内绕 (cx,cy) 转动，其余轴直线跟随）：dir 0 顺时针，1 逆时针；turns 为多转的整圈数</summary>
        public static SimSeg Arc(double[] s, double[] e, double cx, double cy, int dir, int turns, double speed)
        {
            if (s.Length < 2) return Line(s, e, speed);
            double a0 = Math.Atan2(s[1] - cy, s[0] - cx), d = Sweep(s, e, cx, cy, dir) + (dir == 0 ? -1 : 1) * 2 * Math.PI * Math.Max(0, turns);
            double r0 = Math.Sqrt((s[0] - cx) * (s[0] - cx) + (s[1] - cy) * (s[1] - cy));
            double r1 = Math.Sqrt((e[0] - cx) * (e[0] - cx) + (e[1] - cy) * (e[1] - cy));
            double l = Math.Abs(d) * (r0 + r1) / 2, l2 = l * l;
            for (int i = 2; i < s.Length; i++) l2 += (e[i] - s[i]) * (e[i] - s[i]);
            double dur = Math.Sqrt(l2) / Pos0(speed);
            return new SimSeg
            {
                Dur = dur,
                F = t =>
                {
                    if (t >= dur || dur == 0) return (double[])e.Clone();
                    double u = t / dur, r = r0 + (r1 - r0) * u, a = a0 + d * u;
                    double[] p = new double[s.Length];
                    p[0] = cx + r * Math.Cos(a); p[1] = cy + r * Math.Sin(a);
                    for (int i = 2; i < s.Length; i++) p[i] = s[i] + (e[i] - s[i]) * u;
                    return p;
                }
            };
        }

        static double Sweep(double[] s, double[] e, double cx, double cy, int dir)
        {
            double d = Math.Atan2(e[1] - cy, e[0] - cx) - Math.Atan2(s[1] - cy, s[0] - cx);
            if (dir != 0) { while (d <= 1e-9) d += 2 * Math.PI; while (d > 2 * Math.PI + 1e-9) d -= 2 * Math.PI; }
            else { while (d >= -1e-9) d -= 2 * Math.PI; while (d < -2 * Math.PI - 1e-9) d += 2 * Math.PI; }
            return d;
        }

        /// <summary>半径圆弧段：半径为正走劣弧，为负走优弧</summary>
        public static SimSeg ArcR(double[] s, double[] e, double r, int dir, int turns, double speed)
        {
            if (s.Length < 2) return Line(s, e, speed);
            double dx = e[0] - s[0], dy = e[1] - s[1], h = Math.Sqrt(dx * dx + dy * dy) / 2;
            if (h == 0) return Line(s, e, speed);
            double k = Math.Sqrt(Math.Max(r * r - h * h, 0)), mx = (s[0] + e[0]) / 2, my = (s[1] + e[1]) / 2;
            double nx = -dy / (2 * h), ny = dx / (2 * h);
            double cx = mx + nx * k, cy = my + ny * k;
            if ((Math.Abs(Sweep(s, e, cx, cy, dir)) <= Math.PI + 1e-9) != (r > 0)) { cx = mx - nx * k; cy = my - ny * k; }
            return Arc(s, e, cx, cy, dir, turns, speed);
        }

        /// <summary>三点圆弧段：从 s 经 m 到 e</summary>
        public static SimSeg Arc3(double[] s, double[] m, double[] e, int turns, double speed)
        {
            if (s.Length < 2) return Line(s, e, speed);
            double ax = s[0], ay = s[1], bx = m[0], by = m[1], cx = e[0], cy = e[1];
            double det = 2 * (ax * (by - cy) + bx * (cy - ay) + cx * (ay - by));
            if (Math.Abs(det) < 1e-9)
            {
                if (Math.Abs(ax - cx) + Math.Abs(ay - cy) < 1e-9 && Math.Abs(ax - bx) + Math.Abs(ay - by) > 0)
                    return Arc(s, e, (ax + bx) / 2, (ay + by) / 2, 1, turns, speed);   // 整圆
                return Line(s, e, speed);
            }
            double a2 = ax * ax + ay * ay, b2 = bx * bx + by * by, c2 = cx * cx + cy * cy;
            double ox = (a2 * (by - cy) + b2 * (cy - ay) + c2 * (ay - by)) / det;
            double oy = (a2 * (cx - bx) + b2 * (ax - cx) + c2 * (bx - ax)) / det;
            int dir = (bx - ax) * (cy - by) - (by - ay) * (cx - bx) > 0 ? 1 : 0;
            return Arc(s, e, ox, oy, dir, turns, speed);
        }

        /// <summary>直线插补：v 为各轴目标（mode 0 相对，非 0 绝对），speed 为合成速度</summary>
        public short LineTo(int crd, int[] ax, double[] v, int mode, double speed)
        {
            lock (this) { SetCrd(crd, ax); return Start(ax, Line(Here(ax), Abs(ax, v, mode), speed)); }
        }
        /// <summary>圆心圆弧/螺旋插补：cen 为前两轴的圆心</summary>
        public short ArcTo(int crd, int[] ax, double[] v, double[] cen, int dir, int turns, int mode, double speed)
        {
            lock (this) { SetCrd(crd, ax); double[] o = Abs(Take(ax, 2), Take(cen, 2), mode); return Start(ax, Arc(Here(ax), Abs(ax, v, mode), o[0], o[1], dir, turns, speed)); }
        }
        public short ArcRTo(int crd, int[] ax, double[] v, double r, int dir, int turns, int mode, double speed)
        {
            lock (this) { SetCrd(crd, ax); return Start(ax, ArcR(Here(ax), Abs(ax, v, mode), r, dir, turns, speed)); }
        }
        public short Arc3To(int crd, int[] ax, double[] v, double[] mid, int turns, int mode, double speed)
        {
            lock (this) { SetCrd(crd, ax); return Start(ax, Arc3(Here(ax), Abs(Take(ax, 2), Take(mid, 2), mode), Abs(ax, v, mode), turns, speed)); }
        }
        short Start(int[] ax, SimSeg g) { Go(ax, g); return 0; }

        // ---------------- 连续插补 ----------------
        public short ListOpen(int crd, int[] ax) { lock (this) { lists[crd] = new SimList { Ax = ax, End = Here(ax) }; return 0; } }
        SimList List(int crd) { SimList l; if (!lists.TryGetValue(crd, out l)) lists[crd] = l = new SimList { Ax = new int[0], End = new double[0] }; return l; }
        public int[] ListAxes(int crd) { lock (this) return List(crd).Ax; }
        public double[] ListEnd(int crd) { lock (this) { Tick(); return (double[])List(crd).End.Clone(); } }
        /// <summary>向列表尾部加一段（列表已启动时立即接着运行）</summary>
        public short ListAdd(int crd, SimSeg g, int mark)
        {
            lock (this)
            {
                Tick();
                SimList l = List(crd);
                g.Mark = mark;
                if (l.Mv == null)
                {
                    l.Mv = new SimMove();
                    l.Mv.Add(g);
                    if (l.Started) Go(l.Ax, l.Mv);
                }
                else l.Mv.Add(g);
                if (g.F != null) l.End = g.End;
                return 0;
            }
        }
        public short ListStart(int crd)
        {
            lock (this)
            {
                Tick();
                SimList l = List(crd);
                l.Started = true;
                if (l.Mv != null && !moves.Contains(l.Mv)) Go(l.Ax, l.Mv);
                return 0;
            }
        }
        /// <summary>停止列表：运动停止，未执行的段丢弃</summary>
        public short ListStop(int crd, bool close)
        {
            lock (this)
            {
                Tick();
                SimList l = List(crd);
                if (l.Mv != null && moves.Contains(l.Mv)) End(l.Mv);
                l.Mv = null; l.Started = !close && l.Started; l.End = Here(l.Ax);
                if (close) l.Started = false;
                return 0;
            }
        }
        public bool ListBusy(int crd) { lock (this) { Tick(); SimList l = List(crd); return l.Mv != null && moves.Contains(l.Mv); } }
        public int ListPending(int crd) { lock (this) { Tick(); SimList l = List(crd); return l.Mv == null ? 0 : l.Mv.Segs.FindAll(g => !g.Done).Count; } }
        public int ListMark(int crd) { lock (this) { Tick(); SimList l = List(crd); return l.Mv == null ? 0 : l.Mv.Mark; } }
        /// <summary>连续插补段的终点：按轴号把 v 放到列表的轴上（mode 0 相对，非 0 绝对）</summary>
        public double[] ListTo(int crd, int[] ax, double[] v, int mode)
        {
            double[] s = ListEnd(crd), e = (double[])s.Clone();
            int[] la = ListAxes(crd);
            for (int i = 0; i < ax.Length && i < v.Length; i++)
            {
                int j = Array.IndexOf(la, ax[i]);
                if (j >= 0) e[j] = (mode == 0 ? s[j] : 0) + v[i];
            }
            return e;
        }
        public short CLine(int crd, int[] ax, double[] v, int mode, double speed, int mark)
        {
            return ListAdd(crd, Line(ListEnd(crd), ListTo(crd, ax, v, mode), speed), mark);
        }
        public short CArc(int crd, int[] ax, double[] v, double[] cen, int dir, int turns, int mode, double speed, int mark)
        {
            double[] s = ListEnd(crd);
            if (s.Length < 2) return CLine(crd, ax, v, mode, speed, mark);
            double[] o = ListTo(crd, Take(ax, 2), Take(cen, 2), mode);
            return ListAdd(crd, Arc(s, ListTo(crd, ax, v, mode), o[0], o[1], dir, turns, speed), mark);
        }
        public short CArcR(int crd, int[] ax, double[] v, double r, int dir, int turns, int mode, double speed, int mark)
        {
            return ListAdd(crd, ArcR(ListEnd(crd), ListTo(crd, ax, v, mode), r, dir, turns, speed), mark);
        }
        public short CArc3(int crd, int[] ax, double[] v, double[] mid, int turns, int mode, double speed, int mark)
        {
            double[] s = ListEnd(crd);
            if (s.Length < 2) return CLine(crd, ax, v, mode, speed, mark);
            return ListAdd(crd, Arc3(s, ListTo(crd, Take(ax, 2), Take(mid, 2), mode), ListTo(crd, ax, v, mode), turns, speed), mark);
        }
        /// <summary>列表中的输出动作段（不占时间）</summary>
        public short CAct(int crd, Action act) { return ListAdd(crd, Wait(crd, 0, act), 0); }
        /// <summary>ms 毫秒后执行 act（不阻塞）</summary>
        public static void Later(double ms, Action act)
        {
            if (ms <= 0) act(); else System.Threading.Tasks.Task.Delay(TimeSpan.FromMilliseconds(ms)).ContinueWith(t => act());
        }
        /// <summary>输出位取反，ms &gt; 0 时 ms 毫秒后再取反回来</summary>
        public void Reverse(int card, int bit, double ms)
        {
            Flip(card, bit);
            if (ms > 0) Later(ms, () => Flip(card, bit));
        }
        /// <summary>输出位置为 on，rev &gt; 0 时 rev 毫秒后翻回</summary>
        public void Out(int card, int bit, int on, double rev)
        {
            WBit(card, bit, on);
            if (rev > 0) Later(rev, () => WBit(card, bit, on == 0 ? 1 : 0));
        }

        /// <summary>只执行动作、不移动的段（输出、延时）</summary>
        public SimSeg Wait(int crd, double sec, Action act)
        {
            double[] p = ListEnd(crd);
            return new SimSeg { Dur = Math.Max(0, sec), F = t => (double[])p.Clone(), Act = act };
        }
    }

    /// <summary>PVT/PT 轨迹计算（卡上的 PVT 运动和 PVT 预览共用）：表为 {时间[], 位置[], 速度[]}</summary>
    static class PvtMath
    {
        /// <summary>由位置求各点速度：中间点取相邻两段的平均斜率乘以 scale[i]，两端取 vb、ve</summary>
        public static double[] Speeds(double[] t, double[] p, double vb, double ve, double[] scale)
        {
            int n = t.Length;
            double[] v = new double[n];
            for (int i = 0; i < n; i++)
            {
                if (i == 0) v[i] = vb;
                else if (i == n - 1) v[i] = ve;
                else v[i] = t[i + 1] > t[i - 1] ? (p[i + 1] - p[i - 1]) / (t[i + 1] - t[i - 1]) : 0;
                if (scale != null && i < scale.Length && i > 0 && i < n - 1) v[i] *= scale[i] / 100.0;
            }
            return v;
        }

        /// <summary>时间 t 处的 {位置, 速度, 加速度}：表中没有速度列(null)时按段直线(PT)，否则三次 Hermite 插值(PVT)</summary>
        public static double[] Eval(double[][] tbl, double t)
        {
            double[] T = tbl[0], P = tbl[1], V = tbl[2];
            int n = T.Length;
            if (n == 0) return new double[3];
            if (t <= T[0]) return new[] { P[0], 0.0, 0.0 };
            if (t >= T[n - 1]) return new[] { P[n - 1], 0.0, 0.0 };
            int i = 0;
            while (i < n - 2 && t >= T[i + 1]) i++;
            double h = T[i + 1] - T[i];
            if (h <= 0) return new[] { P[i + 1], 0.0, 0.0 };
            if (V == null) return new[] { P[i] + (P[i + 1] - P[i]) * (t - T[i]) / h, (P[i + 1] - P[i]) / h, 0.0 };
            double u = (t - T[i]) / h, p0 = P[i], p1 = P[i + 1], m0 = V[i] * h, m1 = V[i + 1] * h;
            double u2 = u * u, u3 = u2 * u;
            double pos = (2 * u3 - 3 * u2 + 1) * p0 + (u3 - 2 * u2 + u) * m0 + (-2 * u3 + 3 * u2) * p1 + (u3 - u2) * m1;
            double vel = ((6 * u2 - 6 * u) * p0 + (3 * u2 - 4 * u + 1) * m0 + (-6 * u2 + 6 * u) * p1 + (3 * u2 - 2 * u) * m1) / h;
            double acc = ((12 * u - 6) * p0 + (6 * u - 4) * m0 + (-12 * u + 6) * p1 + (6 * u - 2) * m1) / (h * h);
            return new[] { pos, vel, acc };
        }
    }
}
