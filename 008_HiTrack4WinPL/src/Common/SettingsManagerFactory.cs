using System;
using HiTrack_4_Win_PL.Forms;
using System.Windows.Forms;
namespace HiTrack_4_Win_PL.Common
{
    /// <summary>
    /// This Factory Pattern of Settings Manager encapsulates creation of a Settings Mnager Object.
    /// Users need to specify the bare minimum of parameters like the new SettingsManager(blah, blah)
    /// constructor. Since the settings manager in the background stores any number of settings recieved from 
    /// the client, a incremental setting id is created. One can access connect string, user id from the current
    /// MainForm's session.
    /// This Factory Pattern avoids the extra references of SettingsManager or SettingRequest that need to be 
    /// added to the Calling Assembly.
    /// A total of 5 form of creating a settings manager are availbale that should be capable of tackling any 
    /// type of scenario.(Date 24 - April - 05)
    /// </summary>
    public class SettingsManagerFactory
    {
        /// <summary>
        /// Private so the class is used only through its static CreateSettingsManager overloads.
        /// </summary>
        private SettingsManagerFactory()
        {
        }

        /// <summary>
        /// This function creates a Settings Manager Object with the current user.
        /// </summary>
        /// <param name="form_id">An ID of the Form to which the SettingsManager relates to.</param>
        /// <param name="base_control">The Base Control (Usually the control containing all the controls in the.
        /// Form (Typically the with Panel control.
        /// <returns>SettingsManager.</returns>
        public static SettingsManager CreateSettingsManager(int form_id,
            Control base_control)
        {
            // The connect string and user id are read from MainForm.Session at each call, so a
            // session with a logged-in user must exist first. The two Guid arguments are
            // Guid.Empty in every overload except the one taking setting_id.
            SettingRequest settings_request = new SettingRequest(base_control,
                new IgnoreControlTypeRequest(), MainForm.Session.DataConnection.ConnectString,
                MainForm.Session.User.Id, System.Guid.Empty, System.Guid.Empty, form_id);

            // A new manager is built on every call; nothing is cached or shared between callers.
            SettingsManager manager = new SettingsManager(settings_request);
            return manager;
        }

        /// <summary>
        /// This function creates a Settings Manager Object with the current user.
        /// </summary>
        /// <param name="form_id">An ID of the Form to which the SettingsManager relates to.</param>
        /// <param name="base_control">The Base Control (Usually the control containing all the controls in the.
        /// <param name="IgnoreTypeRequest">Backed Request object</param>
        /// Form (Typically the with Panel control.
        /// <returns>SettingsManager.</returns>
        public static SettingsManager CreateSettingsManager(int form_id,
       Control base_control , IgnoreControlTypeRequest IgnoreTypeRequest)
        {
            // The caller's ignore request is passed through as given, instead of the new default
            // IgnoreControlTypeRequest the other overloads create.
            SettingRequest settings_request = new SettingRequest(base_control,
                IgnoreTypeRequest, MainForm.Session.DataConnection.ConnectString,
                MainForm.Session.User.Id, System.Guid.Empty, System.Guid.Empty, form_id);

            SettingsManager manager = new SettingsManager(settings_request);
            return manager;
        }

        /// <summary>
        /// This function creates a Settings Manager Object with the current user.
        /// </summary>
        /// <param name="form_id">An ID of the Form to which the SettingsManager relates to.</param>
        /// <param name="base_control">The Base Control (Usually the control containing all the controls in the.
        /// Form (Typically the with Panel control.
        /// <param name="ControlNamesToIgnore">Controls that need to be ignored.
        /// <returns>SettingsManager.</returns>
        public static SettingsManager CreateSettingsManager(int form_id,
            Control base_control , 
            Control[] ControlNamesToIgnore)
        {
            SettingRequest settings_request = new SettingRequest(base_control,
                new IgnoreControlTypeRequest(), MainForm.Session.DataConnection.ConnectString,
                MainForm.Session.User.Id, System.Guid.Empty, System.Guid.Empty, form_id);

            SettingsManager manager = new SettingsManager(settings_request);
            // Exclusions are added only after the manager exists. The array must not be null,
            // since foreach would throw; an empty array adds no exclusions.
            foreach (Control ctrl in ControlNamesToIgnore)
            {
                // Each exclusion is keyed by the control's Name and its parent's Name, so every
                // listed control must already sit inside a parent; a control with no parent throws
                // here.
                manager.ExcludeControlWhileStoring(ctrl.Name, ctrl.Parent.Name);
            }
            return manager;
        }

        /// <summary>
        /// This function creates a Settings Manager Object with the current user.
        /// </summary>
        /// <param name="form_id">An ID of the Form to which the SettingsManager relates to.</param>
        /// <param name="base_control">The Base Control (Usually the control containing all the controls in the.
        /// Form (Typically the with Panel control.
        /// <param name="ControlNamesToIgnore">Controls that need to be ignored.
        /// <param name="setting_id">The ID of the settings to be fetched.</param>
        /// <returns>SettingsManager.</returns>
        public static SettingsManager CreateSettingsManager(int form_id,
            Control base_control,
            Control[] ControlNamesToIgnore ,Guid setting_id)
        {
            // setting_id fills the slot the other overloads leave as Guid.Empty, so this is the
            // only overload that passes a non-empty id there.
            SettingRequest settings_request = new SettingRequest(base_control,
                new IgnoreControlTypeRequest(), MainForm.Session.DataConnection.ConnectString,
                MainForm.Session.User.Id, System.Guid.Empty, 
                setting_id , form_id);

            SettingsManager manager = new SettingsManager(settings_request);
            foreach (Control ctrl in ControlNamesToIgnore)
            {
                manager.ExcludeControlWhileStoring(ctrl.Name, ctrl.Parent.Name);
            }
            return manager;
        }

        /// <summary>
        /// This function creates a Settings Manager Object with the current user.
        /// </summary>
        /// <param name="form_id">An ID of the Form to which the SettingsManager relates to.</param>
        /// <param name="base_control">The Base Control (Usually the control containing all the controls in the.
        /// Form (Typically the with Panel control.
        /// <param name="IgnoreTypeRequest">Ignore Request.
        /// <param name="ControlNamesToIgnore">Controls that need to be ignored.
        /// <returns>SettingsManager.</returns>
        public static SettingsManager CreateSettingsManager(int form_id,
            Control base_control,
           IgnoreControlTypeRequest IgnoreTypeRequest ,  
            
            Control[] ControlNamesToIgnore)
        {
            // Combines a caller-supplied ignore request with per-control exclusions; the same
            // null-array and parent rules apply as in the overloads above.
            SettingRequest settings_request = new SettingRequest(base_control,
                IgnoreTypeRequest , MainForm.Session.DataConnection.ConnectString,
                MainForm.Session.User.Id, System.Guid.Empty, System.Guid.Empty, form_id);

            SettingsManager manager = new SettingsManager(settings_request);
            foreach (Control ctrl in ControlNamesToIgnore)
            {
                manager.ExcludeControlWhileStoring(ctrl.Name, ctrl.Parent.Name);
            }
            return manager;
        }


    }
}
