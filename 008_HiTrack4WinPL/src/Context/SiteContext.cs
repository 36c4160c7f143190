/*
 * Gives a site with fixed values: Id is always Guid.Empty and Name is always the empty string, and
 * there are no setters to change them.
 */
using System;
using HiTrack_4.BusinessLayer.Context;


namespace HiTrack_4_Win_PL.Context
{
	/// <summary>
	/// Summary description for Site.
	/// </summary>
	public class SiteContext
	{
		#region Ctor,  Init
		internal SiteContext()
		{
		}
		#endregion

		#region Properties
        public System.Guid Id
		{
			get {return System.Guid.Empty;}
		}

		public string Name
		{
			get{return string.Empty;}
		}
		#endregion
	}
}
