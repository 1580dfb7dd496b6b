namespace FenroFen
{
    /// <summary>
    /// 运动方式
    /// </summary>
    public enum MoveStyle
    {
        JogType = 1     //JOG运动
    }
}
