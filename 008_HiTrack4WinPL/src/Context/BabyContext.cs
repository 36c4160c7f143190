/*
 * Holds the in-memory state of one selected baby for the Windows UI: identity, protocol state,
 * EHDI stage, tracking status, facilities, flags and a table of messages. An instance is built
 * either empty through InitVars or filled from supplied values, and Clear or setting isset to
 * false puts it back to the empty defaults. UpdateBabyProtocolState and ModifyBabyTrackingStatus
 * both first point a BabyTransitions object at this baby with SetCurrentBaby, then copy the
 * resulting state or status back into the context. RefreshComputedData chains a contact update,
 * CalculateMCRs and UpdateBabyProtocolState, recording each failure text as a message row flagged
 * "!". The constructor, the TrackingStatus setter and ModifyBabyTrackingStatus each recompute
 * Baby_is_Deceased from the tracking status code.
 */
using System;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Context;
using System.Data;
using HiTrack_4_Win_PL.Forms;

namespace HiTrack_4_Win_PL.Context
{
	public class BabyContext
	{
		#region Members
		/// <summary>
		/// True only when the context was built from real values; the parameterless constructor,
		/// Clear and isset = false leave it false.
		/// </summary>
		private bool m_isset;
		private string m_strName;
		private System.Guid m_gidId;
		private string m_MedID;
		private ProtocolStateContext m_StateContext;
        private EHDIStageContext m_EStageContext;
        private TrackingStatusContext m_TrackingStatus;
		private DateTime m_DOB;
		private ProtocolContext m_ProtocolUsed;
        private FacilityContext m_BirthingFacility;
        private FacilityContext m_ResponsibleFacility;
        private Guid m_NurseryLevel;
        private bool m_HasRisks;
        private bool m_HasLoss;
        private bool m_HasDiagnostics;
        /// <summary>
        /// Public field kept in step with the tracking status by the code paths named above;
        /// writing it directly does not change the status.
        /// </summary>
        public bool Baby_is_Deceased = false;
        private bool m_deleted = false;
        /// <summary>
        /// Table with two string columns, "Message" and "flag"; rows added through AddMessage must
        /// match this schema.
        /// </summary>
        private DataTable messages;
        private bool m_PendingLetters = false;
        #endregion

        #region Ctor,  Init
        /// <summary>
        /// Gives an empty context: InitVars leaves isset false and Id as Guid.Empty.
        /// </summary>
        internal BabyContext()
		{
            InitVars();
		}

		/// <summary>
		/// Builds a set context. m_ResponsibleFacility and m_HasDiagnostics are not assigned here,
		/// so ResponsibleFacility stays null and HasDiagnostics false. track_context must be
		/// non-null because its code is read on the last line to set Baby_is_Deceased.
		/// </summary>
		internal BabyContext(string name, System.Guid id, string MedID, ProtocolStateContext state, EHDIStageContext stage, TrackingStatusContext track_context, DateTime dob, ProtocolContext protocol, string birthFacilityName, Guid birthFacilityId, Guid NurseryLevel)
		{
			m_isset = true;
			m_strName = name;
			m_gidId = id;
			m_MedID = MedID;
			m_StateContext = state;
			m_EStageContext = stage;
			m_TrackingStatus = track_context;
			m_DOB = dob;
			m_ProtocolUsed = protocol;
			m_BirthingFacility = new FacilityContext(birthFacilityId, birthFacilityName);
            m_NurseryLevel = NurseryLevel;
            m_HasRisks = false;
            m_PendingLetters = false;
            m_HasLoss = false;
            // Creates the same two-column message table that InitVars creates.
            messages = new DataTable("BabyMessages");
            messages.Columns.Add("Message",System.Type.GetType("System.String"));
            messages.Columns.Add("flag",System.Type.GetType("System.String"));
            Baby_is_Deceased = tracking_status_is_deceased(m_TrackingStatus.TrackingStatusCode);
        }

        /// <summary>
        /// Resets members to empty defaults with fresh sub-context objects, so references handed
        /// out earlier stay with the old objects. m_HasLoss, m_HasDiagnostics and m_DOB are not
        /// touched and keep their previous values.
        /// </summary>
        private void InitVars()
        {
            m_isset = false;
			m_StateContext = new ProtocolStateContext();
            m_EStageContext = new EHDIStageContext();
            m_TrackingStatus = new TrackingStatusContext();
			m_ProtocolUsed = new ProtocolContext();
            m_BirthingFacility = new FacilityContext(default(System.Guid), "");
            m_ResponsibleFacility = new FacilityContext(default(System.Guid), "");
			m_strName = "";
			m_MedID = "";
            Baby_is_Deceased = false;
            m_NurseryLevel = System.Guid.Empty;
            m_HasRisks = false;
			m_PendingLetters = false;
            m_deleted = false;
			Id = System.Guid.Empty;
			// Replaces the message table, so all earlier messages are dropped.
			messages = new DataTable("BabyMessages");
			messages.Columns.Add("Message",System.Type.GetType("System.String"));
			messages.Columns.Add("flag",System.Type.GetType("System.String"));
		}
		#endregion

		#region Methods
		/// <summary>
		/// Builds the row from the current table's schema, so this still works after SetMessages as
		/// long as the new table has "Message" and "flag" columns.
		/// </summary>
		public void AddMessage(string message_text, string flag)
		{
			DataRow dr = messages.NewRow();
			dr["Message"] = message_text;
			dr["flag"] = flag;
			messages.Rows.Add(dr);
		}
		/// <summary>
		/// Adds the row as given; DataRowCollection.Add throws if the row already belongs to
		/// another table.
		/// </summary>
		public void AddMessage(DataRow message_row)
		{
            messages.Rows.Add(message_row);
		}
		
		public void SetMessages(DataTable dt)
		{
			// Stores the caller's table by reference, so later AddMessage calls also change that
			// table.
			messages = dt;
		}
		
		public DataTable Messages()
		{
			// Returns a copy, so edits by the caller never reach the stored messages.
			return messages.Copy();
		}

		// baby objects use this function to update their own data
		public bool UpdateBabyProtocolState(bool blnTakeAutoTransitions, ref BabyTransitions PE, ref string strErrorMessage, ref bool blnTransitionsOccured, ref DataSet dsRATemplate)
		{
			// initialize
			dsRATemplate = null;

			// point the baby to the right baby and set their current state
			if (!PE.SetCurrentBaby(Id, m_StateContext.StateId, m_TrackingStatus.TrackingStatusCode))
				return false;

			// start taking transitions, but only if there were automatic transitions possible from baby's  state 
			if (PE.QualifiedAutoTransitionsCount > 0 && blnTakeAutoTransitions)
			{
				// Reached only when auto transitions were requested and at least one qualifies. A
				// null result counts as no transition, and the context keeps its old state.
				DataSet gdsEvents = PE.TakeAutoTransitions();
				if (gdsEvents != null)
				{
					// Copies the new state, the templates and the tracking status from PE into
					// this context. blnTransitionsOccured is only ever set to true, so callers
					// must start it at false.
					m_StateContext.StateId = PE.GetCurrentBabyState();
					m_StateContext.StateName = PE.GetCurrentBabyStateName();
					blnTransitionsOccured = true;
					dsRATemplate = PE.RecActionTemplatesDataSet();
                    // The code is set on the TrackingStatusContext, which refreshes
                    // StatusDescription for known codes; the BabyContext.TrackingStatus setter is
                    // not used here, so Baby_is_Deceased is not recomputed.
                    m_TrackingStatus.TrackingStatusCode = PE.GetCurrentTrackingStatus();
                }
			}
			// Runs whether or not transitions occurred, using the protocol currently recorded in
			// this context.
			PE.UpdateBabyClassifications(m_gidId, m_ProtocolUsed.Id);

			// that's it!
			return true;
		}

		public void Clear()
		{
            // Same reset as the parameterless constructor.
            InitVars();
		}

        /// <summary>
        /// If SetCurrentBaby fails, returns false and leaves the context unchanged. strErrorMessage
        /// is not written by this method.
        /// </summary>
        public bool ModifyBabyTrackingStatus(Guid gidOldTrackingStatus, Context.TrackingStatusContext newTrackingStatus, 
            ref BabyTransitions PE, ref string strErrorMessage, DateTime dteOptionalDateOccurred)
        {
			// point the baby to the right baby and set their current state
			if (!PE.SetCurrentBaby(Id, m_StateContext.StateId, m_TrackingStatus.TrackingStatusCode))
				return false;

            // Passes the previous status id supplied by the caller, not the one held in
            // m_TrackingStatus.
            PE.UpdateBabyTrackingStatus(gidOldTrackingStatus, newTrackingStatus.TrackingStatusCode, dteOptionalDateOccurred);
            m_TrackingStatus = null;
            // Keeps the caller's object by reference, so later changes to newTrackingStatus show
            // through TrackingStatus.
            m_TrackingStatus = newTrackingStatus;
            Baby_is_Deceased = tracking_status_is_deceased(newTrackingStatus.TrackingStatusCode);

			PE.UpdateBabyClassifications(Id, ProtocolUsed.Id);

			// that's it!
			return true;
        }

        /// <summary>
        /// Builds MostConclusiveResults from the global MainForm.Session connection, facility and
        /// settings, so a session facility must be set; returns its result for this baby and lets
        /// it fill strMessage.
        /// </summary>
        public bool CalculateMCRs(ref string strMessage, string user_name, short dbtimeout)
        {
            // A local copy is needed because the MostConclusiveResults constructor takes the
            // settings by ref.
            Settings setVal = MainForm.Session.Facility.Settings;
            MostConclusiveResults mc = new MostConclusiveResults(MainForm.Session.DataConnection.ConnectString, MainForm.Session.Facility.Id, ref setVal, user_name, dbtimeout);
            return mc.GenerateMCRsForBaby(Id, ref strMessage);
        }

        /// <summary>
        /// Steps run in a fixed order: contact computed data, then CalculateMCRs, then the protocol
        /// state with auto transitions. The return value reflects only the last step; a
        /// CalculateMCRs failure adds a message but does not stop the run or change the result.
        /// </summary>
        public bool RefreshComputedData(ref string m, string user_name, short dbtimeout)
        {
            bool ret = false;
            Contacts c = new Contacts(MainForm.Session.DataConnection.ConnectString);
            c.UpdateContactComputedDataForBabyContacts(Id);
            c = null;

            ret =  CalculateMCRs(ref m, user_name, dbtimeout);
            if (!ret)
            {
                AddMessage(m, "!");
            }
            // Resets the text so the protocol step starts with an empty error message.
            m = string.Empty;
            BabyTransitions pe = new BabyTransitions(MainForm.Session.DataConnection.ConnectString, user_name, dbtimeout);
            bool t = false;
            DataSet ds = new DataSet();
            // t and ds receive the transition flag and templates, but both are discarded.
            ret = UpdateBabyProtocolState(true, ref pe, ref m, ref t, ref ds);
            if (!ret)
            {
                AddMessage(m, "!");
            }
            pe = null;
            return ret;
        }
		#endregion

		#region Properties
		// enables us to always know that our context is really set
		public bool isset
		{
			get{return m_isset;}
			// Setting true only raises the flag. Setting false first clears ids and names on the
			// current sub-context objects, so anyone holding them sees empty values, and then
			// InitVars replaces those objects.
			set
            {
                m_isset = value;
                if (!m_isset) // reset the set context's contents as well
                {
                    Id = System.Guid.Empty;
                    Name = "";
                    ProtocolState.StateId = System.Guid.Empty;
                    ProtocolState.StateName = "";
                    EHDIStage.StageCode = System.Guid.Empty;
                    EHDIStage.StageName = "";
                    TrackingStatus.StatusDescription = "";
                    TrackingStatus.TrackingStatusCode = System.Guid.Empty;
                    ProtocolUsed.Id = System.Guid.Empty;
                    ProtocolUsed.Name = "";
                    m_BirthingFacility.Id = Guid.Empty;
                    m_BirthingFacility.Name = "";
                    InitVars();
                }
            }
		}
		public string Name
		{
			get{return m_strName;}
			set{m_strName = value;}
		}
		public System.Guid Id
		{
			get{return m_gidId;}
			set{m_gidId = value;}
		}
		public string MedicalID
		{
			get {	return m_MedID;}
			set{m_MedID = value;}
		}
		public ProtocolStateContext ProtocolState
		{
			get {return m_StateContext;}
			set {m_StateContext = value;}
		}
		public EHDIStageContext EHDIStage
		{
			get{return m_EStageContext;}
			set{m_EStageContext = value;}
		}
		public TrackingStatusContext TrackingStatus
		{
			get{return m_TrackingStatus;}
			// A null value throws when its TrackingStatusCode is read on the next line.
			set
            {
                m_TrackingStatus = value;
                Baby_is_Deceased = tracking_status_is_deceased(m_TrackingStatus.TrackingStatusCode);
            }
		}

        /// <summary>
        ///  Determines if tracking status code equals Deceased
        /// </summary>
        private bool tracking_status_is_deceased(Guid tracking_status_code)
        {
            // Same code that TrackingStatusContext.TrackingStatusCode labels "Deceased", so the
            // two places must change together.
            string deceased_id = "AD105D1A-B10F-ACE0-0000-000000000004";
            if (tracking_status_code.Equals(new System.Guid(deceased_id)))
            {
                return true;
            }
            else
                return false;

        }

        public ProtocolContext ProtocolUsed
		{
			get {return m_ProtocolUsed;}
			set {m_ProtocolUsed = value;}
		}
		public FacilityContext BirthingFacility
		{
			get{return m_BirthingFacility;}
			set{m_BirthingFacility = value;}
		}
        /// <summary>
        /// Null after the full constructor unless assigned; InitVars gives it an empty facility.
        /// </summary>
        public FacilityContext ResponsibleFacility
        {
            get {   return m_ResponsibleFacility;    }
            set {m_ResponsibleFacility = value;}

        }
        public DateTime DOB
        {
            get {   return m_DOB;   }
            set  {  m_DOB = value;   }
        }
        public Guid NurseryLevel
        {
            get { return m_NurseryLevel; }
            set { m_NurseryLevel = value; }
        }
        public bool HasRisks
        {
            get{return m_HasRisks;}
            set{m_HasRisks = value;}
        }
        public bool HasLoss
        {
            get{return m_HasLoss;}
            set{m_HasLoss= value;}
        }
        public bool HasDiagnostics
        {
            get { return m_HasDiagnostics; }
            set { m_HasDiagnostics = value; }
        }
        public bool HasPendingLetters
		{
			get{return m_PendingLetters;}
			set{m_PendingLetters= value;}
		}
        /// <summary>
        /// Plain flag; InitVars resets it to false.
        /// </summary>
        public bool Deleted
        {
            get { return m_deleted; }
            set { m_deleted = value; }
        }
		#endregion
	}
}
