/*
 * Holds the inputs for a request to apply saved control settings, and runs SQL Server stored
 * procedures that list, name-check and delete saved settings for a form. SettingRequest's fields
 * are set only in its constructors and are exposed through read-only properties. Each static
 * method in SettingsRetriver opens its own connection from the string it is given, runs one stored
 * procedure and closes the connection in a finally block. The only state the methods share is the
 * public static table name.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Common
{
    /// <summary>
    /// Carries the root control, the control types to ignore, the connection string, the form
    /// number and up to three Guids (user, facility and the setting to apply).
    /// </summary>
    public class SettingRequest
    {
        private Control base_control;
        private IgnoreControlTypeRequest ignore_control_types;

        private string connectString;

        private Guid setting_for_user;
        private Guid setting_for_facility;
        private int setting_for_form;
        private Guid setting_id;

        /// <summary>
        /// Targets one known setting: user and facility are left as Guid.Empty.
        /// </summary>
        public SettingRequest(Control base_control, IgnoreControlTypeRequest controls_type_ignore, string connectString, Guid setting_id, int setting_for_form)
        {
            this.base_control = base_control;
            this.connectString = connectString;
            this.setting_id = setting_id;
            this.setting_for_form = setting_for_form;

            this.setting_for_facility = this.setting_for_user = System.Guid.Empty;

            ignore_control_types = controls_type_ignore;
        }

        /// <summary>
        /// Names no setting, user or facility: all three Guids are Guid.Empty, so only the form
        /// number and connection identify the request.
        /// </summary>
        public SettingRequest(Control base_control, IgnoreControlTypeRequest controls_type_ignore, string connectString, int setting_for_form)
        {
            this.base_control = base_control;
            this.connectString = connectString;
            this.setting_for_form = setting_for_form;
            ignore_control_types = controls_type_ignore;
            this.setting_id = this.setting_for_facility = this.setting_for_user = System.Guid.Empty;
        }

        /// <summary>
        /// Fills every Guid from the caller, so any of them can still be Guid.Empty if the caller
        /// passes it.
        /// </summary>
        public SettingRequest(Control base_control, IgnoreControlTypeRequest controls_type_ignore, string connectString, Guid setting_for_user, Guid setting_for_facility, Guid existing_setting_id, int setting_for_form)
        {
            this.base_control = base_control;
            this.connectString = connectString;
            this.setting_for_facility = setting_for_facility;
            this.setting_for_user = setting_for_user;
            this.setting_for_form = setting_for_form;

        	ignore_control_types = controls_type_ignore;
            setting_id = existing_setting_id;
        }

        public Control BaseControl
        {
            get { return base_control; }
        }

        public IgnoreControlTypeRequest IgnoreControlTypes
        {
            get { return ignore_control_types; }
        }

        public string ConnectionString
        {
            get
            {
                return connectString;
            }
        }

        public int Form
        {
            get
            {
                return setting_for_form;
            }
        }

        public Guid Facility
        {
            get
            {
                return setting_for_facility;
            }
        }

        public Guid User
        {
            get
            {
                return setting_for_user;
            }
        }

        public Guid SettingToApply
        {
            get
            {
                return setting_id;
            }
        }
    }
    public class SettingsRetriver
    {
        /// <summary>
        /// Public and not readonly, so any code can change the name given to tables returned by
        /// GetAllPossibleSettings.
        /// </summary>
        public static string SOURCE_TABLE_NAME = "UserDefinedReport";

        /// <summary>
        /// Returns one DataTable with the rows procGetAllSettingsForForm gives for form_id. A form
        /// with no settings gives an empty table rather than null.
        /// </summary>
        public static DataTable GetAllPossibleSettings(int form_id, string connStr)
        {
            SqlConnection conn = new SqlConnection(connStr);
            try
            {
                conn.Open();
                SqlDataAdapter da = new SqlDataAdapter();
                SqlCommand cmd = new SqlCommand("procGetAllSettingsForForm");
                cmd.Connection = conn;
                cmd.CommandType = CommandType.StoredProcedure;
                cmd.Parameters.Add(new SqlParameter("@form_id", form_id));
                da.SelectCommand = cmd;

                DataTable dt = new DataTable(SOURCE_TABLE_NAME);
                da.Fill(dt);

                return dt;
            }
            finally
            {
                if (conn != null)
                    conn.Close();
            }
        }

        /// <summary>
        /// Asks the database whether a setting name is already used on a form, reading the answer
        /// from the procedure's return value.
        /// </summary>
        public static bool SettingsNameExists(string name, string connStr, int form_id, Guid setting_id)
        {
            SqlConnection conn = new SqlConnection(connStr);
            try
            {
                conn.Open();
                SqlCommand cmd = new SqlCommand("funcSettingNameExists", conn);
                bool result = false;
                SqlParameter returnParameter = new SqlParameter("@return_value", SqlDbType.Char);
                returnParameter.Direction = ParameterDirection.ReturnValue;

                cmd.Parameters.AddWithValue("@name", name);
                cmd.Parameters.AddWithValue("@form_id", form_id);

                // Guid.Empty means no current setting, so @setting_id is left out entirely and the
                // procedure falls back to its own handling when that parameter is absent.
                if(setting_id != Guid.Empty)
                {
                    cmd.Parameters.AddWithValue("@setting_id", setting_id);
                }

                cmd.Parameters.Add(returnParameter);
                cmd.CommandType = CommandType.StoredProcedure;
                cmd.ExecuteNonQuery();

                // Only the text "Y" gives true. Any other returned text, such as "N", gives false.
                result = returnParameter.Value.ToString() == "Y";

                return result;
            }
            finally
            {
                if (conn != null)
                    conn.Close();
            }
        }

        /// <summary>
        /// Deletes the setting with the given id through procDeleteFormSetting. The affected row
        /// count is not checked, so an unknown id does not raise an error here.
        /// </summary>
        public static void DeleteSettings(Guid setting_id, string connStr)
        {
            SqlConnection conn = new SqlConnection(connStr);
            try
            {
                conn.Open();
                SqlCommand cmd = conn.CreateCommand();
                cmd.CommandType = CommandType.StoredProcedure;
                cmd.CommandText = "procDeleteFormSetting";
                cmd.Parameters.AddWithValue("@setting_id", setting_id);
                cmd.ExecuteNonQuery();
            }
            finally
            {
                if (conn != null)
                    conn.Close();
            }
        }
    }
}
