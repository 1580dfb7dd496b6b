/*
 * Groups parallel per-tab lists of headers, configuration, move-test and status forms, and data
 * tables.
 */
using System.Collections.Generic;
using System.Data;


namespace FenroFen
{
    class pageControler
    {
        public List<string> L_tabHead = new List<string>();
        public List<configurationForm> L_tabConfig = new List<configurationForm>();
        public List<moveTestForm> L_tabMoveTest = new List<moveTestForm>();
        public List<statusForm> L_tabStatus = new List<statusForm>();
        public List<System.Data.DataTable> L_dataTable = new List<DataTable>();
    }
}
