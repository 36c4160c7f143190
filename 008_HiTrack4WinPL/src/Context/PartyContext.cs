/*
 * Holds an id and name for one party. SessionContext keeps one as its Party, created empty, so Id
 * starts as Guid.Empty and Name as null until assigned.
 */
using System;

namespace HiTrack_4_Win_PL.Context
{
	/// <summary>
	/// Summary description for Party.
	/// </summary>
	public class PartyContext
	{
		#region Members
		private System.Guid m_gidPartyId;
		private string m_strPartyName;
		#endregion

		#region Ctor,  Init
		internal PartyContext()
		{
		}

		internal PartyContext(System.Guid id, string name)
		{
			m_gidPartyId = id;
			m_strPartyName = name;
		}
		#endregion

        #region Properties
        public System.Guid Id
		{
			get {return m_gidPartyId;}
			set {m_gidPartyId = value;}
		}

		public string Name
		{
			get {return m_strPartyName;}
			set {m_strPartyName = value;}
		}
		#endregion
	}
}
