/*
 * Creates one card wrapper per controller type in public static fields, so every caller shares the
 * same instances.
 */
using System.Windows.Forms;
using WindowsFormsApp3;


namespace FenroFen
{
    class CardFunction
    {
        public CardFunction() { }
        public static IDMCCard<Dmc5480> m_5480 = new DMC5480Card<Dmc5480>();
        public static IDMCCard<LTDMC> m_LTDMC = new LTDMCCard<LTDMC>();
        public static IDMCCard<Dmc2410C> m_2410C = new DMC2410CCard<Dmc2410C>();
        public static IDMCCard<DMC1C80> m_1C80 = new DMC1C80Card<DMC1C80>();
    }
}
