/*
 * A grid row that carries its own list of child rows and a collapsed flag, both read and changed
 * by CollapseDataGridView on header clicks.
 */
using System.Windows.Forms;

namespace MyDataGridView
{
    //阶段行
    public class CollapseDataGridViewRow : System.Windows.Forms.DataGridViewRow
    {
        //type bool
        public bool IsCollapse { get { return isCollapse; }set { isCollapse = value; } }
        //type collapseDataGridViewCollection
        public CollapseDataGridViewRowCollection Rows { get { return collectionRow; } set { collectionRow = value; } }
        private CollapseDataGridViewRowCollection collectionRow = new CollapseDataGridViewRowCollection();
        /// <summary>
        /// New rows start collapsed.
        /// </summary>
        private bool isCollapse = true;
        
    }
}
