/*
 * Holds an id and name for one person. SessionContext keeps one as Person and also declares a
 * public Audiologist field of this type, which its constructor leaves null.
 */
using System;

namespace HiTrack_4_Win_PL.Context
{
	/// <summary>
	/// Summary description for Person.
	/// </summary>
	public class PersonContext
	{
		#region Members
		private System.Guid m_gidPersonId;
		private string m_strPersonName;
		#endregion

		#region Ctor,  Init
		internal PersonContext()
		{
		}

		internal PersonContext(System.Guid id, string name)
		{
			m_gidPersonId = id;
			m_strPersonName = name;
		}
		#endregion

        #region Properties
        public System.Guid Id
		{
			get {return m_gidPersonId;}
			set {m_gidPersonId = value;}
		}

		public string Name
		{
			get {return m_strPersonName;}
			set {m_strPersonName = value;}
		}
		#endregion
	}
}
