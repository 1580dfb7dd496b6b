/*
 * Holds a single card of type T, given at construction, and forwards board initialisation to it,
 * returning the card's ushort result unchanged.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;

namespace FenroFen
{
    [Guid("D63B7AC0-59F8-4785-A013-B4AB33F20009")]
    [ClassInterface(ClassInterfaceType.None)]
    public class DMCBase<T> where T : IDMCCard<T>
    {
        private T card;

        public DMCBase(T someCard)
        {
            card = someCard;
        }

        private ushort board_init()
        {
            return card.board_init();
        }
    }
}
