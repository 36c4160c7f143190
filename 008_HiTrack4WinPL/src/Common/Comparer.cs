/*
 * Checks whether two pieces of grid state hold the same values: a table's contents, compared cell
 * by cell as text, and a column-width map, compared key by key. Each method returns false at the
 * first difference it finds and reads its inputs without changing them.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;

namespace HiTrack_4_Win_PL.Common
{
    public class Comparer
    {
        public static bool AreTablesEqual(DataTable table1, DataTable table2)
        {
            if (table1 == null && table2 == null)
            {
                return true;
            }
            else if (table1 == null || table2 == null)
            {
                return false;
            }

            //First check the number of columns and rows of the data tables.
            if (table1.Columns.Count != table2.Columns.Count)
            {
                return false;
            }
            // Row and column counts must match first so that every index used in the loop below
            // also exists in table2.
            if (table1.Rows.Count != table2.Rows.Count)
            {
                return false;
            }

            //Now compare the data in the cell.
            for (int i = 0; i < table1.Rows.Count; i++)
            {
                for (int j = 0; j < table1.Columns.Count; j++)
                {
                    // Cells are matched by position and compared as text, so column names and
                    // types are not checked; an int 5 and a string "5" count as equal.
                    string table1_row_colomn_data = table1.Rows[i][j].ToString();
                    string table2_row_colomn_data = table2.Rows[i][j].ToString();
                    if (table1_row_colomn_data != table2_row_colomn_data)
                    {
                        return false;
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Equal counts plus a matching width for each source key are required; for example, {A:10,
        /// B:20} against {A:10, C:20} fails at B, and {A:10} against {A:12} fails on the width.
        /// </summary>
        public static bool AreColumnWidthsEqual(Hashtable source, Hashtable destination)
        {
            if (source.Count != destination.Count)
            {
                return false;
            }
            foreach (object oKey in source.Keys)
            {
                // Keys are looked up in destination by their string form, and both widths must be
                // stored as boxed ints, or the casts below throw.
                string sKey = oKey.ToString();
                if (!destination.ContainsKey(sKey))
                {
                    return false;
                }
                else
                {
                    int source_width = (int)source[sKey];
                    int destination_width = (int)destination[sKey];

                    if (source_width != destination_width)
                    {
                        return false;
                    }
                }
            }
            return true;

        }
    }
}
