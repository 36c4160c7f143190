/*
 * Holds an id and name pair for one group; UserContext.setGroups fills each one from the
 * "facility_id" and "facility_name" columns of a row.
 */
using System;

namespace HiTrack_4_Win_PL.Context
{
  /// <summary>
  /// Summary description for Group.
  /// </summary>
  public class Group
	{
		#region Members
		private System.Guid m_gidId;
		private string m_strName;
		#endregion

		#region Ctor,  Init
		internal Group()
		{
		}

		internal Group(System.Guid id, string name)
		{
			m_gidId = id;
			m_strName = name;
		}
		#endregion

		#region Properties
		public System.Guid Id
		{
			get {return m_gidId;}
			set {m_gidId = value;}
		}

		public string Name
		{
			get {return m_strName;}
			set {m_strName = value;}
		}

		#endregion
	}
}
