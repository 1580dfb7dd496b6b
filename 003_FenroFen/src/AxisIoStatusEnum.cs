using System;

namespace FenroFen
{
    /// <summary>
    /// 轴IO状态位
    /// </summary>
    [Flags]
    public enum AxisIoStatusEnum
    {
        AxisIoPEL = 0x01,   //正限位
        AxisIoMEL = 0x02,   //负限位
        AxisIoORG = 0x04,   //原点
        AxisIoALM = 0x08,   //报警
        AxisIoRDY = 0x10,   //伺服准备好
        AxisIoDIR = 0x20,   //方向
        AxisIoEZ = 0x40,    //EZ信号
        AxisIoLTC = 0x80,   //锁存
        AxisIoSD = 0x100    //减速
    }
}
