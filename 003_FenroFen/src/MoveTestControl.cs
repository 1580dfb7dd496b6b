/*
 * Declares the state and child controls of a motion-test UserControl, part of a partial class. A
 * tab control holds single-axis and multi-axis pages, each with two collapsible grids, a status
 * grid, a picture box inside a group box, buttons for stop, clearing and loading, and two sets of
 * AT, PT, ST and XY check boxes. Public fields expose the card type, card number, header text and
 * a thread, while private fields hold the current scope object, one scope per axis type, a timer,
 * a running total and page dimensions. Dispose releases the component container and then the base
 * control.
 */
using System.ComponentModel;
using System.Drawing.Imaging;
using System.Windows.Forms;
using LTDMC;
using MyDataGridView;
using System.Threading;
namespace FenroFen
{
    /// <summary>
    /// 功能 : 运动测试
    /// </summary>
    public partial class moveTestControl : UserControl
    {
        /// <summary>
        /// Starts as true; it is the only field here given an initial value other than its default.
        /// </summary>
        private bool m_modifyDgv = true; //!< 是否站改完成
        public string m_cardType; //!< 板卡型号
        public string m_headText; //!< 头文本
        public int m_cardNo;

        /// <summary>
        /// Typed as scope, distinct from the four typed fields below, so which object it refers to
        /// depends on what code assigns it.
        /// </summary>
        private scope curScope; //!< 当前示波器

        private scopeAT atscope; //!< AT轴示波器
        private scopePT ptscope; //!< PT轴示波器
        private scopeST stscope; //!< ST轴示波器
        private scopeXY xyscope; //!< XY轴示波器

        private bool m_bScopePicShow; //!< 是否显示示波器
        private int m_statusIndex; //!< 位置状态
        /// <summary>
        /// Public and unassigned here, so it stays null until some caller sets it.
        /// </summary>
        public Thread myThread;

        //分辨率
        private int m_nPageWidth;
        /// <summary>
        /// The page width and height are held twice, as integers above and as doubles below,
        /// alongside double left, bottom, top and right bounds.
        /// </summary>
        private int m_nPageHeight;
        private double m_duPageWidth;
        private double m_duPageHeight;
        private double m_duPageLeft;
        private double m_duPageBottom;
        private double m_duPageTop;
        private double m_duPageRight;

        private int m_totalTime;

        /// <summary>
        /// The container that collects designer-created components; the Dispose override releases
        /// it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.TabControl testControl; //!< 运动控制测试TabControl
        private System.Windows.Forms.TabPage singleTab; //!< 单轴运动TabPage
        private MyDataGridView.CollapseDataGridView singleDataGridLeft; //!< 单轴运动
        private System.Windows.Forms.TabPage multTab; //!< 多轴运动TabPage
        private MyDataGridView.CollapseDataGridView singleDataGridRight; //!< 单轴运动
        private MyDataGridView.CollapseDataGridView multiDataGridRight; //!< 多轴运动
        private MyDataGridView.CollapseDataGridView multiDataGridLeft; //!< 多轴运动

        private System.Windows.Forms.Button testBtn; //!< 单轴运动

        private System.Windows.Forms.DataGridView singleStatusData; //!< 单轴运动状态

        private System.Windows.Forms.Button multiBtn; //!<多轴运动
        private System.Windows.Forms.Button multiScope; //!<多轴示波器
        private System.Windows.Forms.DataGridView MultiStatusData; //!<多轴运动状态
        private System.Windows.Forms.Button clearBtn; //!< 清除报警
        private System.Windows.Forms.Button setPosBtn; //!< 置参考原点
        /// <summary>
        /// A Windows Forms timer raises its Tick event on the UI thread, so its handlers can touch
        /// these controls directly.
        /// </summary>
        private System.Windows.Forms.Timer workTimer; //!< 定时器
        private System.Windows.Forms.Button stopBtn; //!< 单轴急停
        private System.Windows.Forms.Button mulitStopBtn; //!< 多轴急停
        private System.Windows.Forms.Button multiClearBtn; //!< 多轴清除
        private System.Windows.Forms.Button cancelBtn; //!< 单轴清除计数
        private System.Windows.Forms.Button emgStop; //!< 单轴急停
        private System.Windows.Forms.Button setSpeedBtn;
        private System.Windows.Forms.Button cancelBtn2; //!< 多轴清除计数
        private System.Windows.Forms.Button emgStop2; //!< 多轴急停
        private System.Windows.Forms.Button saveBtn2; //!< 多轴载入列表
        private System.Windows.Forms.Button saveBtn; //!< 单轴载入列表
        private System.Windows.Forms.PictureBox scopePicS; //!< 单轴示波器图片
        private System.Windows.Forms.PictureBox scopePicM; //!< 多轴示波器图片
        private System.Windows.Forms.GroupBox statusGroup; //!< 单轴状态组
        private System.Windows.Forms.GroupBox statusGroup2; //!< 多轴状态组
        private System.Windows.Forms.GroupBox picShow; //!< 单轴画图区
        private System.Windows.Forms.GroupBox picShow2; //!< 多轴画图区
        private System.Windows.Forms.CheckBox STcheckBox; //!< ST轴
        private System.Windows.Forms.CheckBox XYcheckBox1; //!< XY轴
        private System.Windows.Forms.CheckBox ATcheckBox1; //!< AT轴
        private System.Windows.Forms.CheckBox PTcheckBox1; //!< PT轴
        private System.Windows.Forms.CheckBox STcheckBox1; //!< ST轴
        private System.Windows.Forms.CheckBox XYcheckBox; //!< XY轴
        private System.Windows.Forms.CheckBox ATcheckBox; //!< AT轴
        private System.Windows.Forms.CheckBox PTcheckBox; //!< PT轴
        private System.Windows.Forms.Button helpBtn;
        private System.Windows.Forms.Button helpBtns;

        /// <summary>
        /// 释放所有正在使用的资源。
        /// </summary>
        /// <param name="disposing">如果应释放托管资源，为 true；否则为 false。</param>
        protected override void Dispose(bool disposing)
        {
            // The container is released only for an explicit Dispose call, not from a finalizer,
            // and only if it was ever assigned.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // Runs whether or not the container existed, so the UserControl still releases its own
            // window handle and child controls.
            base.Dispose(disposing);
        }
    }
}
