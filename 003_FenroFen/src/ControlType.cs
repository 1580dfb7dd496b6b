namespace FenroFen
{
    /// <summary>
    /// 配置表“控件类型”列的取值
    /// </summary>
    public enum ControlType
    {
        LabelType = 0,      //无控件
        TextBoxType = 1,    //文本框
        ComboBoxType = 2,   //下拉框
        CheckBoxType = 3,   //复选框
        ButtonType = 4      //按钮
    }
}
