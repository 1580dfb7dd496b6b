/*
 * Declares two value types with no methods: a name and content string pair for one project
 * parameter, and private time, command, FPGA, encoder and error fields for PID adjustment data.
 */
using System;

namespace FenroFen
{
    /// <summary>
    /// 项目参数内容
    /// </summary>
    public struct ITEM_CONTEXT
    {
        public string strName;//项目名称
        public string strContext;//项目内容
    }

    public struct struct_PidAdjustData
    {
        private uint m_Time;
        private Int32 m_CommandPos;
        private Double m_CommandVel;
        private uint m_CommandAcc;

        private int m_FpgaPos;
        private Double m_FpgaVel;

        private Int32 m_EncoderPos;

        private Double m_ErrorPos;
    }
}
