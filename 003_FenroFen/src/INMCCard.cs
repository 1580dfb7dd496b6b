/*
 * Declares a COM-visible interface for control card operations, with two parameterless methods
 * that each return a ushort and are bound to fixed dispatch IDs.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 控制卡操作函数接口
    /// </summary>
    [ComVisibleAttribute(true),Guid("3693B8B8-17CD-4e09-B6A3-71879DB8B45D")]
    public interface INMCCard<T>
    {
        [DispId(1)]
        ushort nmc_CAN_fun1();
        [DispId(2)]
        ushort nmc_EtherCAT_fun2();

    }
}
