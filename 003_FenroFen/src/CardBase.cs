/*
 * Wraps one card of each of two kinds, T and V, given at construction, and forwards board, motion,
 * status and CAN calls to them, returning their ushort results unchanged.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace FenroFen
{
    [Guid("DDA60025-C7A1-4354-9E2F-9052329DF26D")]
    [ClassInterface(ClassInterfaceType.None)]
    public class CardBase<T, V>
        where T : IDMCCard<T>
        where V : INMCCard<V>
    {
        private T dmcCard;
        private V nmcCard;

        /// <summary>
        /// Stores both cards as given, without checks, so a null card fails only when a forwarding
        /// method uses it.
        /// </summary>
        public CardBase(T someDMC,V someNMC)
        {
            dmcCard = someDMC;
            nmcCard = someNMC;
        }

        private ushort board_init()
        {
            return dmcCard.board_init();
        }

        private ushort board_close()
        {
            return dmcCard.board_close();
        }

        /// <summary>
        /// Card number, axis, distance and mode pass through unaltered to the DMC card.
        /// </summary>
        private ushort pmove(ushort CardNo, ushort axis, int Dist, ushort posi_mode)
        {
            return dmcCard.pmove(CardNo, axis, Dist, posi_mode);
        }

        private ushort check_done(ushort CardNo, ushort axis)
        {
            return dmcCard.check_done(CardNo, axis);
        }

        private ushort nmc_CAN_fun1()
        {
            return nmcCard.nmc_CAN_fun1();
        }
    }
}
