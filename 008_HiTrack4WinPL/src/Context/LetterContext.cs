/*
 * Holds the id of one letter for the session; SessionContext creates an empty one, and the
 * internal constructors keep creation inside this assembly.
 */
using System;

namespace HiTrack_4_Win_PL.Context
{
	/// <summary>
	/// Summary description for Letter.
	/// </summary>
	public class LetterContext
	{
		#region Members
		private System.Guid m_gidId;
		#endregion

		#region Ctor,  Init
		internal LetterContext()
		{
		}

		internal LetterContext(System.Guid id)
		{
			m_gidId = id;
		}
		#endregion

        #region Properties
        public System.Guid Id
		{
			get {return m_gidId;}
			set {m_gidId = value;}
		}
		#endregion
	}
}
