namespace FenroFen
{
    public partial class CLanguageManager
    {
        /// <summary>
        /// Language.xml 中各类文本的 type 值
        /// </summary>
        public enum Type
        {
            TYPE_MENU = 0,      //菜单
            TYPE_DLG = 1,       //窗口
            TYPE_CONTROL = 2,   //控件
            TYPE_DATAGRID = 3,  //表格
            TYPE_PROMPT = 4,    //提示
            TYPE_INFO = 5       //信息
        }
    }
}
