/*
 * Holds a connection's name and status code, starting at status 0.
 */
namespace FenroFen
{
    class connectionMsg
    {
        public string m_name;
        public int m_connectStatus;
        public connectionMsg()
        {
            m_name = "Disconnect";
            m_connectStatus = 0;
        }
    }
}
