/*
 * Holds a card's name, status code and selection flag; starts unselected, status 1.
 */
namespace FenroFen
{
    class cardMsg
    {
        public string m_name;
        public int m_connectStatus;
        public bool m_selected;
        public cardMsg()
        {
            m_name = "Disconnect"; 
            m_selected = false;
            m_connectStatus = 1;
        }
    }
}
