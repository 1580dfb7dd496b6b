/*
 * Holds one motion operation's parameters, with defaults set in the constructor, including a
 * six-entry axis list of zeros.
 */
using System.Collections.Generic;

namespace FenroFen
{
    class operaTypeMsg
    {
        public string m_name;
        public int speed;
        public double acc;
        public double dec;
        public int startSpeed;
        public int stopSpeed;
        public int dir;
        public int posi_mode;
        public int lead;
        public int pin;
        public double reverseTime;
        public List<double> axisList = new List<double>();
        public operaTypeMsg()
        {
            m_name = "直线插补";
            string temp = m_name;
            // GetGridContext writes temp only on a match, so the built-in name stays when no grid
            // translation has been loaded.
            GlobalVariables.g_LangManager.GetGridContext(temp, ref temp);
            m_name = temp;
            speed = 1000;
            acc = 0.01;
            dec = 0.01;
            startSpeed = 0;
            stopSpeed = 0;
            dir = 0;
            posi_mode = 0;
            lead = 0;
            pin = 0;
            axisList.Add(0);
            axisList.Add(0);
            axisList.Add(0);
            axisList.Add(0);
            axisList.Add(0);
            axisList.Add(0);
            reverseTime = 0.0;
        }
    }
}
