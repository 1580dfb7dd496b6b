/*
 * A list of DataGridViewRow objects exposed as an ICollection and used as a row's child list; it
 * keeps insertion order and allows duplicates.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;


namespace MyDataGridView
{
    //阶段行集合类
   public class CollapseDataGridViewRowCollection:ICollection<DataGridViewRow>
    {
        #region var
        private List<DataGridViewRow> listRow = new List<DataGridViewRow>();
        public DataGridViewRow this[int index]
        {
            get
            {
                // Indexes at or past Count throw here; a negative index reaches the list indexer,
                // which throws the same exception type.
                if (index <listRow.Count )
                {
                    return listRow[index];
                }
                else
                {
                    throw new ArgumentOutOfRangeException("index");
                }
            }
        }
        #endregion
        #region __Icollection



        public IEnumerator<DataGridViewRow> GetEnumerator()
        {
            if (listRow.Count != 0)
            {
                // Reads by index instead of through the list's own enumerator, and Count is
                // re-read on every pass, so rows added during iteration are also yielded.
                for (int i = 0; i < listRow.Count; i++)
                {
                    yield return listRow[i];
                }
            }
            else
            {
                yield break;
                
            }

        }

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator()
        {
            if (listRow.Count != 0)
            {
                // Same order as the generic enumerator; an empty list yields nothing.
                for (int i = 0; i < listRow.Count; i++)
                {
                    yield return listRow[i];
                }
            }
            else
            {
                yield break;

            }
        }
        public void Add(DataGridViewRow item)
        {
            this.listRow.Add(item);
        }

        public void Clear()
        {
            this.listRow.Clear();
        }

        public bool Contains(DataGridViewRow item)
        {
            return listRow.Contains(item);
        }

        public void CopyTo(DataGridViewRow[] array, int arrayIndex)
        {
            this.listRow.CopyTo(array, arrayIndex);
        }

        public int Count
        {
            get { return this.listRow.Count; }
        }

        public bool IsReadOnly
        {
            get { return false; }
        }

        public bool Remove(DataGridViewRow item)
        {
            // Removes only the first equal entry and returns false when there is none.
            return listRow.Remove(item);
        }
        #endregion
    }
}
