/*
 * Gathers what the Windows UI keeps for one session: the current baby, user, facility, protocol
 * state, data connections, facility lists and assorted settings. The constructor creates an empty
 * object for each private member, so they can be read before login; LogOut later sets Facility to
 * null. Login status depends only on the user id being non-empty. The facility table feeds a
 * DataView of visible rows, which is rebuilt whenever the table is loaded, assigned or has a
 * facility removed. NeedToCheckBrokenAppointments remembers, for each facility, the day of year of
 * its last check.
 */
using System;
using System.Collections;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Context;

namespace HiTrack_4_Win_PL.Context
{
	public class SessionContext
	{
		#region Members
		private BabyContext m_Baby;
        private UserContext m_User;
		private FacilityContext m_Facility;
        private SiteContext m_Site;
        private ProtocolStateContext m_State;
		private PersonContext m_PersonContext;
		private PartyContext m_PartyContext;
		private LocatorContext m_Locator;
		private LetterContext m_Letter;
		private DataConnectionContext m_Data;
        private DataConnectionContext m_MergeData;
        private BabyListContext m_BabyList;
        private BabyBasketContext m_BabyBasket;
        private System.Data.DataTable m_FacilityList;
        private System.Data.DataView m_VisibleFacilityList;
        private ProtocolContext m_Protocol;
        public PersonContext Audiologist;
        /// <summary>
        /// Maps a facility id to the DayOfYear of its last broken-appointment check.
        /// </summary>
        private Hashtable htBrokenApptChecked;

		public string Letter_Generator_BasePath;
        public bool Centralized_Database = false;
        public bool Log_User_Views = false;
        /// <summary>
        /// Passed to the Facility business object in LoadFacilityList.
        /// </summary>
        public short DatabaseTimeout = 60;
		public short WinPL_Timeout = 0;
        public bool Demo_Limit_Reached = false;

		// track index of active tab in report selection screen
		public int ReportListSelectedTabIndex = 0;

        #endregion

        #region Ctor, Init
        internal SessionContext()
        {
            m_Baby = new BabyContext();
            m_User = new UserContext();
            m_Facility = new FacilityContext();
            m_Site = new SiteContext();
            m_State = new ProtocolStateContext();
            m_PersonContext = new PersonContext();
            m_PartyContext = new PartyContext();
            m_Locator = new LocatorContext();
            m_Letter = new LetterContext();
            m_Data = new DataConnectionContext();
            m_MergeData = new DataConnectionContext();
            m_BabyList = new BabyListContext();
            m_Protocol = new ProtocolContext();
            m_FacilityList = new System.Data.DataTable();
            m_VisibleFacilityList = new System.Data.DataView();
            m_BabyBasket = new BabyBasketContext();
            htBrokenApptChecked = new Hashtable();
        }
		#endregion
		
		#region Methods
		/// <summary>
		/// True when the user Id is not Guid.Empty; LogOut clears it.
		/// </summary>
		public bool IsLoggedIn()
        {
            bool ret = false;
            if (!m_User.Id.Equals(System.Guid.Empty))
                ret = true;
            return ret;
        }
		/// <summary>
		/// Drops the Facility reference and clears the ids and names of the protocol state, baby
		/// and user. Connections, lists and the baby's other fields remain, and code that reads
		/// Session.Facility, such as BabyContext.CalculateMCRs, needs a facility assigned again.
		/// </summary>
		public void LogOut()
        {
            if(m_Facility!=null)
                m_Facility = null;
        
            if(m_State!=null)
            {
                m_State.StateId = System.Guid.Empty; 
                m_State.StateName = "";
            }

            if(m_Baby!=null)
            {
                m_Baby.Id = System.Guid.Empty; 
                m_Baby.Name = "";
            }

            if(m_User!=null)
            {
                m_User.Id = System.Guid.Empty; 
                m_User.Name = "";
            }
        }
        /// <summary>
        /// Builds a fixed XML-shaped string from the current baby's isset, name, id, DOB, protocol
        /// state, stage and tracking status, nested as BabyContext, then SessionContext, then
        /// Members. Each value is appended through its default string conversion, so DOB follows
        /// the current culture's format.
        /// </summary>
        public string getXML()
        {
            System.Text.StringBuilder b = new  System.Text.StringBuilder("");
			b.Append("<BabyContext>");
		    b.Append("<SessionContext>");
			b.Append("<Members>");
				b.Append("<Variable name =\"isset\" type=\"Boolean\">");
					b.Append("<Value>" + Baby.isset);
					b.Append("</Value>");
				b.Append("</Variable>");
				b.Append("<Variable name =\"Name\" type=\"string\">");
					b.Append("<Value>" + Baby.Name);
					b.Append("</Value>");
				b.Append("</Variable>");
				b.Append("<Variable name =\"ID\" type=\"Guid\">");
					b.Append("<Value>" + Baby.Id.ToString());
					b.Append("</Value>");
				b.Append("</Variable>");
				b.Append("<Variable name =\"DOB\" type=\"Date\">");
					b.Append("<Value>" + Baby.DOB);
					b.Append("</Value>");
				b.Append("</Variable>");
                b.Append("<Context name =\"ProtocolState\" type=\"ProtocolStateContext\">");
					b.Append("<Variable name =\"StateId\" type=\"Guid\">");
						b.Append("<Value>" + Baby.ProtocolState.StateId.ToString());
						b.Append("</Value>");
					b.Append("</Variable>");
					b.Append("<Variable name =\"StateName\" type=\"string\">");
						b.Append("<Value>" + Baby.ProtocolState.StateName);
						b.Append("</Value>");
					b.Append("</Variable>");
				b.Append("</Context>");
                b.Append("<Context name =\"EHDIStage\" type=\"EHDIStageContext\">");
                b.Append("<Variable name =\"StageCode\" type=\"Guid\">");
                b.Append("<Value>" + Baby.EHDIStage.StageCode.ToString());
                b.Append("</Value>");
                b.Append("</Variable>");
                b.Append("<Variable name =\"StageName\" type=\"string\">");
                b.Append("<Value>" + Baby.EHDIStage.StageName);
                b.Append("</Value>");
                b.Append("</Variable>");
                b.Append("</Context>");
				b.Append("<Context name =\"TrackingStatus\" type=\"TrackingStatusContext\">");
					b.Append("<Variable name =\"TrackingStatusCode\" type=\"Guid\">");
						b.Append("<Value>" + Baby.TrackingStatus.TrackingStatusCode.ToString());
						b.Append("</Value>");
					b.Append("</Variable>");
					b.Append("<Variable name =\"StatusDescription\" type=\"string\">");
						b.Append("<Value>" + Baby.TrackingStatus.StatusDescription);
						b.Append("</Value>");
					b.Append("</Variable>");
				b.Append("</Context>");
			b.Append("</Members>");
			b.Append("</SessionContext>");
			b.Append("</BabyContext>");
			return b.ToString();
        }

        /// <summary>
        /// Returns true once per facility per day and records today's day of year. Example: the
        /// first call for a facility on day 45 stores 45 and returns true, a second call that day
        /// returns false, and a call on day 46 stores 46 and returns true.
        /// </summary>
        public bool NeedToCheckBrokenAppointments(Guid facility_id)
        {
            if (htBrokenApptChecked == null)
            {
                // Recreates the table if it was nulled, so the first call afterwards always counts
                // as a new check.
                htBrokenApptChecked = new Hashtable();
                htBrokenApptChecked.Add(facility_id, System.DateTime.Today.DayOfYear);
                return true;
            }
            else
            {
                if (htBrokenApptChecked.Contains(facility_id))
                {
                    if (System.DateTime.Today.DayOfYear != (int)(htBrokenApptChecked[facility_id]))
                    {
                        htBrokenApptChecked[facility_id] = System.DateTime.Today.DayOfYear;
                        return true;
                    }
                    else
                        return false;        // already checked for this facility today
                }
                else
                {
                    htBrokenApptChecked.Add(facility_id, System.DateTime.Today.DayOfYear);
                    return true;
                }
            }
        }
		#endregion

		#region Properties
        public BabyContext Baby
        {
            get{return m_Baby;}
            set{m_Baby = value;}
        }

        public UserContext User
        {
            get{return m_User;}
            set{m_User = value;}
        }
        public FacilityContext Facility
        {
            get{return m_Facility;}
            set{m_Facility = value;}
        }
        public SiteContext Site
        {
            get{return m_Site;}
            set{m_Site = value;}
        }
        public ProtocolStateContext ProtocolState
        {
            get{return m_State;}
            set{m_State = value;}
        }
        public ProtocolContext Protocol
        {
            get{return m_Protocol;}
            set{m_Protocol = value;}
        }
        public PersonContext Person
        {
            get{return m_PersonContext;}
            set{m_PersonContext = value;}
        }
        public PartyContext Party
        {
            get{return m_PartyContext;}
            set{m_PartyContext = value;}
        }
        public LocatorContext Locator
        {
            get{return m_Locator;}
            set{m_Locator = value;}
        }
        public LetterContext Letter
        {
            get{return m_Letter;}
            set{m_Letter = value;}
        }
        public DataConnectionContext DataConnection
        {
            get{return m_Data;}
            set{m_Data = value;}
        }
        public DataConnectionContext MergeDataConnection
        {
            get{return m_MergeData;}
            set{m_MergeData = value;}
        }
        public BabyListContext BabyList
        {
            get{return m_BabyList;}
            set{m_BabyList = value;}
        }
        public void LoadFacilityList()
        {
            // Replaces the list with the "Facility" table returned by FacilityList("Y"), using the
            // session connection, user name and DatabaseTimeout, then rebuilds the visible view.
            Facility fc = new Facility(this.DataConnection.ConnectString, m_User.Name, this.DatabaseTimeout);
            m_FacilityList = fc.FacilityList("Y").Tables["Facility"];
            fc = null;
            ReassignVisibleFacilities();
        }

        public System.Data.DataTable FacilityList
        {
            get { return m_FacilityList; }
            set 
            {
                m_FacilityList = value; 
                // Rebuilds the view so it never keeps filtering a replaced table.
                ReassignVisibleFacilities();
            }
        }

        private void ReassignVisibleFacilities()
        {
            // The view holds the current rows with visibility = 1 and applies no sort.
            m_VisibleFacilityList = new System.Data.DataView(m_FacilityList, "visibility = 1", "",
                System.Data.DataViewRowState.CurrentRows);
        }

        public System.Data.DataView VisibleFacilityList
        {
            get { return m_VisibleFacilityList; }
        }
        
        /// <summary>
        /// Returns a copy without the rows whose visibility is not '1'; the rows are selected from
        /// the copy itself, so removing them leaves the stored list untouched.
        /// </summary>
        public System.Data.DataTable VisibileFacilityListDT
        {
            get 
            {
                System.Data.DataTable ret = m_FacilityList.Copy();
                
                System.Data.DataRow[] drrVisible = ret.Select("visibility <>'1'");

                for (int i = 0; i < drrVisible.Length; i++)
                {
                    ret.Rows.Remove(drrVisible[i]);
                }

                return ret;
            }
        }

        internal void RemoveFacility(Guid facility_id)
        {
            // Removes a row only when exactly one row matches the id. The visible view is then
            // rebuilt, and the user's facility list is updated in either case.
            System.Data.DataRow[] rows = m_FacilityList.Select("id='" + facility_id.ToString() + "'");
            if (rows.Length == 1)
                m_FacilityList.Rows.Remove(rows[0]);
            ReassignVisibleFacilities();
            m_User.RemoveFacility(facility_id);
        }
		#endregion

	}
}
