/*
 * Shows rows as a collapsible tree inside a grid. A CollapseDataGridViewRow keeps its children in
 * its own Rows list, and they sit in the grid only while that row is expanded. Row painting draws
 * a plus or minus in the header of any such row that has children. A header click toggles the row:
 * expanding inserts the children below it, and collapsing removes them and any expanded
 * descendants through RemoveAllSubRow. OnMouseClick and OnRowHeaderMouseClick share
 * m_bRowHeaderClicked so that the toggle runs once per click.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace MyDataGridView
{
    public class CollapseDataGridView : DataGridView
    {
        public CollapseDataGridView()
        {
            // The header column holds the toggle icon: a 5-pixel inset plus the 12-pixel image
            // ends at 17, inside the 20-pixel width.
            RowHeadersVisible = true;
            RowHeadersWidth = 20;
        }

        /// <summary>
        /// 绘制树形
        /// </summary>
        /// <param name="e"></param>
        protected override void OnRowPostPaint(DataGridViewRowPostPaintEventArgs e)
        {
            base.OnRowPostPaint(e);
            var row = this.Rows[e.RowIndex];
            // Only rows with children get an icon; header clicks on a childless row still flip its
            // IsCollapse, with nothing drawn.
            if (row is CollapseDataGridViewRow  && (row as CollapseDataGridViewRow).Rows.Count>0 )
            {
                Rectangle rect = new Rectangle(e.RowBounds.Location.X + 5, e.RowBounds.Location.Y + 5, 12, 12);
                Image img = null;
                if ((row as CollapseDataGridViewRow).IsCollapse)
                {
                    img = Properties.Resources.SymbolPlus;
                }
                else
                {
                    img = Properties.Resources.SymbolMinus;
                }
                e.Graphics.DrawImage(img, rect);  
            }
        }

        private bool m_bRowHeaderClicked; // 本次单击已引发 RowHeaderMouseClick

        protected override void OnMouseClick(MouseEventArgs e)
        {
            HitTestInfo hit = HitTest(e.X, e.Y);
            // Cleared before the base call, so only an OnRowHeaderMouseClick raised during this
            // click can set it.
            m_bRowHeaderClicked = false;
            base.OnMouseClick(e);
            // .NET raises RowHeaderMouseClick from the base call; Mono raises none for a row
            // header, so the click is passed on here, once.
            if (hit.Type == DataGridViewHitTestType.RowHeader && !m_bRowHeaderClicked)
            {
                Rectangle rect = GetCellDisplayRectangle(-1, hit.RowIndex, false);
                // Converts the click point to coordinates inside the header cell, e.g. X 10 over a
                // header starting at X 0 gives 10; column -1 marks the row header.
                OnRowHeaderMouseClick(new DataGridViewCellMouseEventArgs(-1, hit.RowIndex, e.X - rect.X, e.Y - rect.Y, e));
            }
        }

        protected override void OnRowHeaderMouseClick(DataGridViewCellMouseEventArgs e)
        {
            // Set first, so a call made from the base mouse handling stops OnMouseClick from
            // raising a second one.
            m_bRowHeaderClicked = true;
            var row = this.Rows[e.RowIndex];
            if (row is  CollapseDataGridViewRow)
            {
               
                if ((row as CollapseDataGridViewRow).IsCollapse)
                {
                    //点击展开
                    (row as CollapseDataGridViewRow).IsCollapse = false;
                    if ((row as CollapseDataGridViewRow).Rows.Count != 0)
                    {
                        int k = 0; 
                        int addCountRow = 0;
                        foreach (var r in Rows) 
                        { if (r is CollapseDataGridViewRow&&!(r as CollapseDataGridViewRow).IsCollapse && r!=row) 
                          { 
                             addCountRow= (r as CollapseDataGridViewRow).Rows.Count;
                             k = (r as CollapseDataGridViewRow).Index; }
                        }
                        for (int i = 0; i < ((CollapseDataGridViewRow)row).Rows.Count; i++)
                        {
                            // Child i goes to e.RowIndex+1+i, so the children keep their list
                            // order directly beneath the parent: for a parent at 3 they land at 4,
                            // 5, 6.
                            Rows.Insert(e.RowIndex+1+i, ((CollapseDataGridViewRow)row).Rows[i]);
                        }
                    }
                }
                else
                {
                    //点击闭合
                    if ((row as CollapseDataGridViewRow).Rows.Count != 0)
                    {
                        //清除可绘制行 以及 子树中子行
                        RemoveAllSubRow((CollapseDataGridViewRow)row, this,false);
                    }
                    (row as CollapseDataGridViewRow).IsCollapse = true;
                    
                }
            }
            // Runs last, so RowHeaderMouseClick handlers see the rows already inserted or removed.
            base.OnRowHeaderMouseClick(e);
        }
        /// <summary>
        /// Removes an expanded row's descendants from the grid, depth first. With removeSelf true, it
        /// also collapses and removes the row itself. The top-level call passes false, so the
        /// clicked row stays in the grid.
        /// </summary>
        private void RemoveAllSubRow(CollapseDataGridViewRow row,DataGridView grid,bool removeSelf)
        {

            if (row.Rows.Count != 0)
            {
                if (!row.IsCollapse )
                {
                    // Walks the row's own child list, not the grid's rows, so removing rows from
                    // the grid does not shift the indexes being read here.
                    for (int i = 0; i < row.Rows.Count; i++)
                    {
                        if (row.Rows[i] is CollapseDataGridViewRow)
                        {
                            RemoveAllSubRow((CollapseDataGridViewRow)row.Rows[i], grid, true);
                        }
                        else
                        {
                            grid.Rows.Remove(row.Rows[i]);
                        }

                    }
                }
            }
            if (removeSelf)
            {
                // Marked collapsed so that when its parent is expanded again, this row comes back
                // showing plus with its own children hidden.
                row.IsCollapse = true;
                grid.Rows.Remove(row);
            }
        }
}
    
}
