/*
 * Pairs a tracking status code with its description. Setting TrackingStatusCode also sets
 * StatusDescription for six known codes, and any other code keeps the previous description. The
 * constructor assigns both fields directly, so its description stays as given and is not derived
 * from the code.
 */
using System;
using HiTrack_4.BusinessLayer.Context;


namespace HiTrack_4_Win_PL.Context
{
  /// <summary>
  /// Summary description for TrackingStatus.
  /// </summary>
  public class TrackingStatusContext
	{
		#region Members
		private System.Guid m_gidcode;
		private string m_strDescription;
		#endregion

		#region Ctor,  Init
		internal TrackingStatusContext()
		{
		}

		internal TrackingStatusContext(string name, System.Guid statuscode)
		{
			m_strDescription = name;
			m_gidcode = statuscode;
		}
		#endregion
		
		#region Properties
		public System.Guid TrackingStatusCode
		{
			get {return m_gidcode;}
			set
			{
				m_gidcode = value;
				if(m_gidcode == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000006"))
					m_strDescription = "Complete";
				if(m_gidcode == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000001"))
					m_strDescription = "In Progress";
				// BabyContext checks this same code to set Baby_is_Deceased.
				if(m_gidcode == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000004"))
					m_strDescription = "Deceased";
				if(m_gidcode == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000003"))
					m_strDescription = "Transferred Out";
				if(m_gidcode == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000002"))
					m_strDescription = "Refused";
				if(m_gidcode == new System.Guid("AD105D1A-B10F-ACE0-0000-000000000005"))
					m_strDescription = "Discontinued";
			}
		}

		public string StatusDescription
		{
			get {return m_strDescription;}
			set {m_strDescription = value;}
		}
		#endregion
	}
}
