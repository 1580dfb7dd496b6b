namespace FenroFen
{
    /// <summary>
    /// 参数树面板
    /// </summary>
    public class mySetTreePanel
    {
        /// <summary>
        /// 配置表“控件类型”列的取值
        /// </summary>
        public enum CONTROLTYPE
        {
            FIXED = 0,      //固定文本
            INPUT = 1,      //输入框
            COMBOBOX = 2,   //下拉框
            CHECK = 3,      //复选框
            BUTTON = 4      //按钮
        }
    }
}
