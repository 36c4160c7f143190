/*
 * Holds the logged-in user's name, id, groups, facilities and access rights. The parameterless
 * constructor creates empty collections, while the full one takes groups and facilities by
 * reference and starts with no access rights. Each set method clears its collection and refills it
 * from DataTable rows by casting named columns to Guid and string; loadAccessRights first fetches
 * those rows through a Login object. SessionContext.RemoveFacility calls RemoveFacility to keep
 * the user's facilities in step with the session list.
 */
using System;
using System.Data;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Context;

namespace HiTrack_4_Win_PL.Context
{
    public class UserContext
    {
        #region Members
        private string m_strName;
        private System.Guid m_gidUserId;
        private GroupCollection m_Groups;
        private AccessRightCollection m_AccessRights;
        private FacilityCollection m_Facilities;
        #endregion

        #region Ctor,  Init
        internal UserContext()
        {
            m_AccessRights = new AccessRightCollection();
            m_Groups = new GroupCollection();
            m_Facilities = new FacilityCollection();
        }

        /// <summary>
        /// This path starts with an empty m_AccessRights. AccessRightsC then returns null
        /// until rights are assigned.
        /// </summary>
        internal UserContext(string user_name, System.Guid user_id, GroupCollection groups, FacilityCollection facilities)
        {
            m_AccessRights = new AccessRightCollection();
            m_strName = user_name;
            m_gidUserId = user_id;
            m_Groups = groups;
            m_Facilities = facilities;
        }
        #endregion

        #region Methods
        #endregion

        #region Properties
        public string Name
        {
            get { return m_strName; }
            set { m_strName = value; }
        }
        public System.Guid Id
        {
            get { return m_gidUserId; }
            set { m_gidUserId = value; }
        }
        public GroupCollection Groups
        {
            // Read-only reference; the contents change only through setGroups.
            get { return m_Groups; }
        }
        public FacilityCollection Facilities
        {
            get { return m_Facilities; }
        }
        public AccessRightCollection AccessRights
        {
            get { return m_AccessRights; }
        }

        /// <summary>
        /// Returns null rather than an empty array when there are no rights; otherwise it returns
        /// the rights' names in collection order.
        /// </summary>
        public string[] AccessRightsC
        {
            get
            {
                if (m_AccessRights == null || m_AccessRights.Count < 1)
                    return null;

                string[] retVal = new string[m_AccessRights.Count];

                int iCounter = 0;
                foreach (AccessRight ar in m_AccessRights)
                {
                    retVal[iCounter] = ar.Name;
                    iCounter++;
                }
                return retVal;
            }
        }
        #endregion

        #region Custom Methods
        /// <summary>
        /// The caller supplies the column names. A DBNull or wrongly typed value throws on the
        /// cast, and because the collection is cleared first it is left partly filled.
        /// </summary>
        public void setFacilities(DataTable facilities, string id_column, string name_column)
        {
            m_Facilities.Clear();
            FacilityContext temp;
            foreach (DataRow row in facilities.Rows)
            {
                temp = new FacilityContext();
                temp.Id = (Guid)row[id_column];
                temp.Name = (string)row[name_column];
                m_Facilities.Add(temp);
                temp = null;
            }
        }

        /// <summary>
        /// Reads only the first table and the fixed columns "facility_id" and "facility_name"; the
        /// DataSet is passed by ref but never reassigned.
        /// </summary>
        public void setGroups(ref DataSet groups)
        {
            m_Groups.Clear();
            Group temp;
            foreach (DataRow row in groups.Tables[0].Rows)
            {
                temp = new Group();
                temp.Id = (Guid)row["facility_id"];
                temp.Name = (string)row["facility_name"];
                m_Groups.Add(temp);
                temp = null;
            }
        }

        /// <summary>
        /// Passes this user's id to Login.GetUserAccessRights and replaces the current rights with
        /// the first table it returns.
        /// </summary>
        public void loadAccessRights(ref Login l)
        {
            DataSet dsData = l.GetUserAccessRights(ref m_gidUserId);
            setAccessRights(ref dsData);
        }

        public void setAccessRights(ref DataSet rights)
        {
            setAccessRights(rights.Tables[0]);
        }

        /// <summary>
        /// Reads the "id" and "description" columns; the description becomes the Name that
        /// AccessRightsC returns.
        /// </summary>
        public void setAccessRights(DataTable rights)
        {
            m_AccessRights.Clear();
            AccessRight temp;
            foreach (DataRow row in rights.Rows)
            {
                temp = new AccessRight();
                temp.Id = (Guid)row["id"];
                temp.Name = (string)row["description"];
                m_AccessRights.Add(temp);
                temp = null;
            }
        }

        /// <summary>
        /// Removes facility entries whose Id matches facility_id, scanning with an Int16 index.
        /// </summary>
        internal void RemoveFacility(Guid facility_id)
        {
            for (Int16 i = 0; i < m_Facilities.Count; i++)
            {
                if (m_Facilities[i].Id.Equals(facility_id))
                    m_Facilities.Remove(i);
            }
        }
        #endregion
    }
}
