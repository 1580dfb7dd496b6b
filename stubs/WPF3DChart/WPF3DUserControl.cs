// 代替 WPF 三维图表控件 WPF3DChart.WPF3DUserControl（show3DForm 用 ElementHost 承载）：
// 不画三维图，只把所选插补轴中前两个轴的轨迹按 X/Y 投影画成折线。在此只编译，不运行（Mono 没有 WPF）。
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;

namespace WPF3DChart
{
    public class WPF3DUserControl : UserControl
    {
        public List<double> m_posData = new List<double>(); // 各轴位置，按轴交替存放
        public int m_totalAxisNum = 2;                       // 轴数
        public int[] m_select = new int[32];                 // 为 1 的轴参与绘图

        private Canvas m_canvas = new Canvas();
        private Polyline m_line = new Polyline();

        public WPF3DUserControl()
        {
            m_line.Stroke = Brushes.Lime;
            m_line.StrokeThickness = 1;
            m_canvas.Background = Brushes.Black;
            m_canvas.Children.Add(m_line);
            Content = m_canvas;
        }

        public void TestLineScatterPlot()
        {
            // 取前两个所选轴作 X、Y
            List<int> axes = new List<int>();
            for (int i = 0; i < m_totalAxisNum && i < m_select.Length && axes.Count < 2; i++)
            {
                if (m_select[i] == 1)
                    axes.Add(i);
            }
            m_line.Points.Clear();
            if (axes.Count < 2 || m_posData == null || m_totalAxisNum <= 0)
                return;

            int count = m_posData.Count / m_totalAxisNum;
            double min = double.MaxValue, max = double.MinValue;
            for (int k = 0; k < count * m_totalAxisNum; k++)
            {
                if (m_posData[k] < min) min = m_posData[k];
                if (m_posData[k] > max) max = m_posData[k];
            }
            double range = max > min ? max - min : 1;
            double w = ActualWidth > 0 ? ActualWidth : 400;
            double h = ActualHeight > 0 ? ActualHeight : 300;
            for (int k = 0; k < count; k++)
            {
                double x = m_posData[k * m_totalAxisNum + axes[0]];
                double y = m_posData[k * m_totalAxisNum + axes[1]];
                m_line.Points.Add(new Point((x - min) / range * w, h - (y - min) / range * h));
            }
        }
    }
}
