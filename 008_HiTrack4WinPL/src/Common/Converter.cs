/*
 * Turns a grid data source (a table, a view or a data set with one table) into a separate
 * DataTable; null gives an empty table, and other types throw.
 */
using System;
using System.Data;

namespace HiTrack_4_Win_PL.Common
{
    public class Converter
    {
        public static DataTable GetDataTableFromDataSource(object source)
        {
            DataTable result = null;
            if (source == null)
            {
                result = new DataTable();
                return result;
            }
            if (source is DataTable)
            {
                result = (DataTable)source;
            }
            else if (source is DataView)
            {
                // A view gives its whole underlying table, so the view's filter and sort are not
                // carried over.
                result = ((DataView)source).Table;
            }
            else if (source is DataSet)
            {
                if (((DataSet)source).Tables.Count == 1)
                {
                    result = ((DataSet)source).Tables[0];
                }
                else
                {
                    throw new Exception("DataSource has multiple data sets");
                }
            }
            else
            {
                throw new Exception("DataSource for datagrid cannot be saved");
            }
            // Copy builds a new table with the same structure and rows, so edits to the result
            // leave the source untouched.
            return result.Copy();
        }
    }
}
