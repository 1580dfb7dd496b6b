using System;
using System.Windows.Forms;

namespace FenroFen
{
    static class Program
    {
        /// <summary>
        /// 应用程序的主入口点。
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            // 先加载界面语言, 之后创建的窗口都按它显示文本
            GlobalVariables.g_LangManager.LoadIniFile("中文");
            Application.Run(new mainForm());
        }
    }
}
