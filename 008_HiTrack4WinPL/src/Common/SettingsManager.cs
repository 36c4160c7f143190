/*
 * Loads one saved settings record for a form through SQL Server stored procedures, shows it on the
 * form's controls, and writes changed state back as a binary-serialized Hashtable. LoadSettings or
 * LoadNewSettings runs first: it sets the save mode, Edit for a found record and Add otherwise,
 * and takes the StateManager snapshot that change checks compare against. StoreSettings then skips
 * the database in Edit mode when nothing changed. Otherwise it refreshes the snapshot, inserts or
 * updates the record, and keeps the returned id for later saves.
 */
using System;
using System.Collections;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.IO;
using System.Data;
using HiTrack_4.BusinessLayer.Exceptions;
using System.Runtime.Serialization.Formatters.Binary;

namespace HiTrack_4_Win_PL.Common
{
	public class SettingsManager
	{
		public const int IGNORE_FORM_SETTING = -1;
		private StateManager manager;
		private SAVE_MODE mode;
		private SettingRequest setup_request;
		private Guid setting_to_apply_id;
		private string setting_name;

		public SettingsManager(SettingRequest request)
		{
			manager = new StateManager(request.IgnoreControlTypes);
			setup_request = request;
			setting_to_apply_id = request.SettingToApply;
		}

		public void ExcludeControlWhileStoring(string control_name, string parent_name)
		{
			manager.MakeExceptionForControl(control_name, parent_name);
		}

		public void StoreControlAsComplete(Control control)
		{
			manager.StoreControlAsComplete(control);
		}

		/// <summary>
		/// Returns true only when a record was found and shown; any exception while loading or
		/// showing is swallowed and gives false. The snapshot is taken in every case, so the shown
		/// values become the baseline.
		/// </summary>
		public bool LoadSettings()
		{
			bool settings_exist = false;
			Hashtable settings = null;
			try
			{
				settings = LoadSettingsFromDatabase();
				settings_exist = settings != null;
				if(settings_exist)
				{
					SettingDisplayer.DisplayContents(setup_request.BaseControl, settings);
				}
			}
			catch
			{
				settings_exist = false;
			}
			manager.StoreState(setup_request.BaseControl);
			return settings_exist;
		}

		public void LoadNewSettings()  
		{
			manager.StoreState(setup_request.BaseControl);
			// Clearing the id makes the next save send @id with no value, so a new record is made.
			setting_to_apply_id = System.Guid.Empty;
			mode = SAVE_MODE.Add;
		}

		public Guid StoreSettings(string setting_name)
		{
		
			this.setting_name = setting_name;
			return StoreSettings();
		}

		/// <summary>
		/// Example: in Edit mode with no changed control, the current id is returned and nothing is
		/// written; Add mode always writes.
		/// </summary>
		public Guid StoreSettings()
		{
			ValidateManagerSaveMode();
			bool nothing_changed = true;
			if(mode == SAVE_MODE.Edit)
			{
				nothing_changed = !manager.HasAnythingChanged(setup_request.BaseControl);
				if(nothing_changed)
				{
					return setting_to_apply_id;	 
				}
			}

			// The snapshot is refreshed first, since the database step serializes
			// manager.StoredState.
			StoreSettingsInMemory();
			setting_to_apply_id = StoreSettingsInDatabase();	
			return setting_to_apply_id;
		}

		public void StoreSettingsInMemory()
		{
			ValidateManagerSaveMode();
			bool nothing_changed = true;
			if(mode == SAVE_MODE.Edit)
			{
				nothing_changed = !manager.HasAnythingChanged(setup_request.BaseControl);
				if(nothing_changed)
				{
					return;
				}
			}
			manager.StoreState(setup_request.BaseControl);
		}

		public Guid StoreSettingsInDatabase()
		{
			Hashtable settings = manager.StoredState;
			byte[] bytes = SerializeHashTable(settings);
			return AddNewSettingsToDatabase(bytes);	
		}

    /// <summary>
    /// Determine whether any pending changes have been recorded
    /// </summary>
    public bool PendingChanges
    {
      get { return manager.HasAnythingChanged(setup_request.BaseControl); }
    }

		/// <summary>
		/// Store calls need a load first, which sets mode to Add or Edit.
		/// </summary>
		private void ValidateManagerSaveMode()
		{
			if(mode != SAVE_MODE.Add && mode != SAVE_MODE.Edit)
			{
				throw new Exception("Store is called before Load.Check your API");
			}
		}

    public bool ReadyToStore
    {
      get
      {
        return mode == SAVE_MODE.Add || mode == SAVE_MODE.Edit;
      }
    }
		#region private



		private Hashtable LoadSettingsFromDatabase()
		{
			DataRow row = GetSettingsRowFromDatabase();
			
			if(row == null)
			{
				mode = SAVE_MODE.Add;
				return null;
				
			}
			
			mode = SAVE_MODE.Edit;
			// The record id is kept so later saves update this row, and the name is resent as
			// @name.
			setting_to_apply_id = (Guid)row["id"];
			byte[] bytes = (byte[])row["content"];
			setting_name = row["setting_name"].ToString();
			Hashtable settings = DeSerializeHashTable(bytes);
			return settings;
		}

		private Hashtable DeSerializeHashTable(byte[] bytes)
		{
			MemoryStream stream = new MemoryStream(bytes);
			BinaryFormatter formatter = new BinaryFormatter();
			return (Hashtable)formatter.Deserialize(stream);
		}

		private byte[] SerializeHashTable(Hashtable settings)
		{
			MemoryStream stream = new MemoryStream();
			BinaryFormatter formatter = new BinaryFormatter();
			formatter.Serialize(stream, settings);
			byte[] bytes = new byte[stream.Length];
			stream.Position = 0;
			stream.Read(bytes, 0, (int)stream.Length);
			return bytes;
		}

		private DataRow GetSettingsRowFromDatabase()
		{
			DataTable table = ExecuteSP();
			// Zero rows returns null, which puts the manager into Add mode; more than one matching
			// row throws.
			bool no_saved_settings = table.Rows.Count == 0;
			if(no_saved_settings)
			{
				return null;
			}

			bool multiple_settings_matching = table.Rows.Count > 1;
			if(multiple_settings_matching)
			{
				throw new HiTrackException("HI*TRACK detected multiple settings for this Screen.\n\n Please contact HI*TRACK Support.");
			}

			return table.Rows[0];
		}

		
		private DataTable ExecuteSP()
		{
			SqlConnection conn = new SqlConnection(setup_request.ConnectionString);
			conn.Open();
			SqlDataAdapter adapter = new SqlDataAdapter();
			SqlCommand command = PrepareCommand();
			// The lookup uses the request's SettingToApply, not the field that saves update.
			if(setup_request.SettingToApply != System.Guid.Empty)
			{
				command.Parameters.AddWithValue("@setting_id", setup_request.SettingToApply);
			}
			command.Connection = conn;
			command.CommandText = "procGetSettingRequestForForm";
			adapter.SelectCommand = command;
			DataTable table = new DataTable();
			try
			{
				adapter.Fill(table);
			}
			finally
			{
				conn.Close();
				conn.Dispose();
			}
			return table;
		}

		private SqlCommand PrepareCommand()
		{
			SqlCommand command = new SqlCommand();
			command.CommandType = CommandType.StoredProcedure;

			// Each filter is sent only when set; Guid.Empty or IGNORE_FORM_SETTING leaves that
			// parameter out of the call.
			if(setup_request.Facility != System.Guid.Empty)
			{
				command.Parameters.AddWithValue("@g_or_f_id", setup_request.Facility);
			}
			if(setup_request.User != System.Guid.Empty)
			{
				command.Parameters.AddWithValue("@user_id", setup_request.User);
			}
			if(setup_request.Form != IGNORE_FORM_SETTING)
			{
				command.Parameters.AddWithValue("@form_id", setup_request.Form);
			}
			return command;
		}

		private Guid AddNewSettingsToDatabase(byte[] settings)
		{
			SqlConnection conn = new SqlConnection(setup_request.ConnectionString);
			try
			{
				conn.Open();
				SqlCommand command = PrepareCommand();
				command.Parameters.Add(new SqlParameter("@content", settings));
				// @id is InputOutput: it carries the existing id for an update or has no value for
				// a new record, and the procedure's value is read back after the call.
				SqlParameter id = new SqlParameter("@id", SqlDbType.UniqueIdentifier);
				id.Direction = ParameterDirection.InputOutput;
				if(setting_to_apply_id != Guid.Empty)
				{
					id.Value = setting_to_apply_id;
				}
				command.Parameters.Add(id);

				if(setting_name != null &&  setting_name != string.Empty)
				{
					command.Parameters.Add(new SqlParameter("@name", setting_name));
				}
				command.Connection = conn;
				command.CommandText = "procInsertOrUpdateFormSetting";
				command.CommandType = CommandType.StoredProcedure;
				command.ExecuteNonQuery();
				Guid new_id = new Guid(id.Value.ToString());
				return new_id;
			}
			catch(Exception ex)
			{
				// The error is shown to the user and then rethrown to the caller.
				MessageBox.Show(ex.Message);
				throw;
			}
			finally
			{
				if(conn != null)
					conn.Close();
			}
		}

		#endregion private
	}
}
