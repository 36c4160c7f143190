/*
 * Keeps the client-side context state in typed lists and plain holder objects. The lists cover
 * protocols, settings, facilities, sites, access rights and groups, and all of them use the same
 * pattern: a typed Add, a positional indexer, a linear Name lookup and removal by index or by
 * Name. ProtocolCollection also keeps a current-index cursor with a fallback read. BabyListContext
 * holds the filter and reload state for the baby list view, and BabyBasketContext holds the basket
 * table.
 */
using System;
using System.Data;
using System.Configuration;
using System.Collections;
using System.Collections.Generic;
using System.Reflection.Emit;
using HiTrack_4_Win_PL.Common;
using HiTrack_4.BusinessLayer;
using HiTrack_4.BusinessLayer.Context;

namespace HiTrack_4_Win_PL.Context {
    /// <summary>
    /// Holds ProtocolContext items plus a cursor that marks which protocol is current. The
    /// constructor is internal, so only this assembly can create one, and it starts the cursor at
    /// 0.
    /// </summary>
    public class ProtocolCollection : CollectionBase {
        
        /// <summary>
        /// The setter stores any integer without checking it against Count, so the cursor can point
        /// past the end. CurrentProtocol copes with that on read.
        /// </summary>
        private int m_intCurrentProtocol;
        public int CurrentProtocolIndex {
            get{return m_intCurrentProtocol;}
            set{m_intCurrentProtocol = value;}
        }

        /// <summary>
        /// Tries the item at the cursor first. If that index fails, for example cursor 5 with three
        /// items, it falls back to item 0. If the list is also empty, both exceptions are written
        /// to the console and null is returned, so callers must handle null.
        /// </summary>
        public ProtocolContext CurrentProtocol {

            get {
                try {
                    return (ProtocolContext)List[m_intCurrentProtocol];
                } catch (Exception x) {
                    try {
                        return (ProtocolContext)List[0];
                    } catch (Exception y) {
                        Console.Write(y);
                    }
                    Console.Write(x);
                }
                return null;
            }
        }
        public void Add(ProtocolContext pc) {
            List.Add(pc);
        }

        public void Remove(int idx) {
            List.RemoveAt(idx);
        }

        /// <summary>
        /// Looks up the position with IndexOf. A missing key gives -1, and List.RemoveAt(-1) then
        /// throws ArgumentOutOfRangeException instead of doing nothing.
        /// </summary>
        public void Remove(string key) {
            Remove(IndexOf(key));
        }

        public ProtocolContext this[int index] {
            get {
                return (ProtocolContext)List[index];
            }
        }

        /// <summary>
        /// Scans from index 0 and returns the first item whose Name equals key exactly, using a
        /// case-sensitive ordinal ==. With duplicate names only the first is found. Returns -1 when
        /// nothing matches, including on an empty list.
        /// </summary>
        public int IndexOf(string key) {
            for (int i = 0; i < List.Count; i++) {
                if (((ProtocolContext)List[i]).Name == key)
                    return i;
            }
            return -1;
        }
        internal ProtocolCollection() {

            m_intCurrentProtocol = 0;
        }
    }
    /// <summary>
    /// Same pattern for Setting items: typed Add, a casting indexer, and Name lookup and removal
    /// that behave like ProtocolCollection's, including the throw on removing an unknown name.
    /// </summary>
    public class settingCollection : CollectionBase {
        public void Add(Setting Csetting) {
            List.Add(Csetting);
        }

        public void Remove(int idx) {
            List.RemoveAt(idx);
        }

        public void Remove(string key) {
            Remove(IndexOf(key));
        }

        public Setting this[int index] {
            get {
                return (Setting)List[index];
            }
        }

        public int IndexOf(string key) {
            for (int i = 0; i < List.Count; i++) {
                if (((Setting)List[i]).Name == key)
                    return i;
            }
            return -1;
        }

    }

    /// <summary>
    /// FacilityContext list with the same first-match, case-sensitive Name lookup. Removing an
    /// unknown name throws.
    /// </summary>
    public class FacilityCollection : CollectionBase {
        public void Add(FacilityContext facility) {
            List.Add(facility);
        }

        public void Remove(int idx) {
            List.RemoveAt(idx);
        }

        public void Remove(string key) {
            Remove(IndexOf(key));
        }

        public FacilityContext this[int index] {
            get {
                return (FacilityContext)List[index];
            }
        }

        public int IndexOf(string key) {
            for (int i = 0; i < List.Count; i++) {
                if (((FacilityContext)List[i]).Name == key)
                    return i;
            }
            return -1;
        }
    }

    /// <summary>
    /// SiteContext list built the same way as FacilityCollection.
    /// </summary>
    public class SiteCollection : CollectionBase {
        public void Add(SiteContext site) {
            List.Add(site);
        }

        public void Remove(int idx) {
            List.RemoveAt(idx);
        }

        public void Remove(string key) {
            Remove(IndexOf(key));
        }

        public SiteContext this[int index] {
            get {
                return (SiteContext)List[index];
            }
        }

        public int IndexOf(string key) {
            for (int i = 0; i < List.Count; i++) {
                if (((SiteContext)List[i]).Name == key)
                    return i;
            }
            return -1;
        }
    }

    /// <summary>
    /// Mutable state for the baby list view. It holds the selected birth facility, the state code
    /// and name, a date range, the last loaded table, reload flags, a count and saved auto-filters.
    /// Only code in this assembly can construct it.
    /// </summary>
    public class BabyListContext {
        private FacilityContext m_BirthFacility;
        private string m_StateCode;
        private string m_StateName;
        private DateTime m_StartDate;
        private DateTime m_EndDate;
        private DataTable m_dtLastBabyList;
        private bool m_bReloadBabyList;
        private bool m_bReloadBabyListFacilityCount;
        private bool m_bMilestoneMode;
        private bool m_bAutoFilterMode;
        /// <summary>
        /// Not set in the constructor, so it starts at the default long value of 0.
        /// </summary>
        private long m_babyCount;
        private System.Collections.ArrayList m_colSavedAutoFilters;
        public string StateFolderDescription = "";
        public bool ReloadFolderCounts = true;
        /// <summary>
        /// Strings start empty and both dates start at DateTime.MinValue. Both reload flags start
        /// true, so the first use loads the list and the facility counts.
        /// </summary>
        internal BabyListContext() {
            m_BirthFacility = new FacilityContext();
            m_StateCode = "";
            m_StateName = "";
            m_StartDate = new DateTime();
            m_EndDate = new DateTime();
            m_dtLastBabyList = new DataTable();
            m_bReloadBabyList = true;
            m_bReloadBabyListFacilityCount = true;
            m_bAutoFilterMode = false;
            m_bMilestoneMode = false;
            m_colSavedAutoFilters = new System.Collections.ArrayList();
        }
        public FacilityContext BirthFacility {
            get { return m_BirthFacility; }
            set { m_BirthFacility = value; }
        }
        public bool IsTrackingStatusList {
            get {
                // An empty state code short-circuits to false. Any other value must be in a format
                // the Guid constructor accepts, or reading this property throws FormatException.
                if (!m_StateCode.Equals(string.Empty))
                    return CommonFunctions.isStatusCode(new Guid(m_StateCode));
                return false;
            }
        }
        public bool IsTransferredOutList {
            get {
                if (!m_StateCode.Equals(string.Empty)) {
                    string transferredoutGuid = "AD105D1A-B10F-ACE0-0000-000000000003";
                    // Uppercases both sides, so a lowercase state code still matches the fixed
                    // GUID string. The comparison is of text only and never parses a Guid.
                    return transferredoutGuid.ToUpper() == m_StateCode.ToUpper();
                }
                return false;
            }
        }
        public string StateCode {
            get { return m_StateCode; }
            set { m_StateCode = value; }
        }
        public string StateName {
            get { return m_StateName; }
            set { m_StateName = value; }
        }
        public DateTime StartDate {
            get { return m_StartDate; }
            set { m_StartDate = value; }
        }
        public long BabyCount {
            get { return m_babyCount; }
            set { m_babyCount = value; }
        }
        public DateTime EndDate {
            get { return m_EndDate; }
            set { m_EndDate = value; }
        }
        public DataTable dtLastBabyList {
            get { return m_dtLastBabyList; }
            set { m_dtLastBabyList = value; }
        }
        public bool bReloadBabyList {
            get { return m_bReloadBabyList; }
            set { m_bReloadBabyList = value; }
        }
        public bool ReloadBabyListFacilityCount {
            get { return m_bReloadBabyListFacilityCount; }
            set { m_bReloadBabyListFacilityCount = value; }
        }
        public bool MilestoneMode {
            get { return m_bMilestoneMode; }
            set { m_bMilestoneMode = value; }
        }
        public bool bAutoFilterMode {
            get { return m_bAutoFilterMode; }
            set { m_bAutoFilterMode = value; }
        }
        public System.Collections.ArrayList colSavedAutoFilters {
            get { return m_colSavedAutoFilters; }
            set { m_colSavedAutoFilters = value; }
        }
    }

    /// <summary>
    /// Wraps one DataTable for the basket. It starts as an empty table, and the setter replaces the
    /// whole table reference.
    /// </summary>
    public class BabyBasketContext {
        private DataTable m_dtBabyBasketList;


        internal BabyBasketContext() {
            m_dtBabyBasketList = new DataTable();
        }
        public DataTable BabyBasket {
            //please don't make any changes into the return value
            get { return this.m_dtBabyBasketList; }
            set { this.m_dtBabyBasketList = value; }
        }
    }

    /// <summary>
    /// A plain id-and-name pair. The parameterless constructor leaves Id as Guid.Empty and Name as
    /// null.
    /// </summary>
    public class AccessRight {
        private Guid m_gidId;
        private string m_strName;

        internal AccessRight(){
        }

        internal AccessRight(Guid id, string name){
            m_gidId = id;
            m_strName = name;
        }

        public Guid Id{
            get{return m_gidId;}
            set{m_gidId=value;}
        }
        public string Name{
            get{return m_strName;}
            set{m_strName=value;}
        }
    }

    /// <summary>
    /// AccessRight list that can be searched by name or by Guid id. Its Contains overloads give a
    /// yes or no answer without the position.
    /// </summary>
    public class AccessRightCollection : CollectionBase {

        public void Add(AccessRight access_right) {
            List.Add(access_right);
        }

        public void Remove(int idx) {
            List.RemoveAt(idx);
        }

        public void Remove(string key) {
            // The loop uses as with a null check, so entries that are not AccessRight objects are
            // skipped. If no name matches, idx stays -1 and Remove(-1) throws.
            int idx = -1;
            for (int i = 0; i < List.Count; i++) {
                AccessRight ar = List[i] as AccessRight;
                if (ar != null && ar.Name == key) {
                    idx = i;
                    break;
                }
            }
            Remove(idx);
        }

        public AccessRight this[int index] {
            get {
                return (AccessRight)List[index];
            }
        }

        public int IndexOf(string key) {
            for (int i = 0; i < List.Count; i++) {
                if (((AccessRight)List[i]).Name == key)
                    return i;
            }
            return -1;
        }
        
        /// <summary>
        /// Forwards to ListContains, so both public names give the same result.
        /// </summary>
        public bool Contains(string name){
            return ListContains(name);
        }
        
        /// <summary>
        /// Compares Ids by value and returns on the first match. It returns false for an empty
        /// list.
        /// </summary>
        public bool Contains(Guid id) {
            for (int i = 0; i < List.Count; i++) {
                AccessRight ar = List[i] as AccessRight;
                if (ar != null && ar.Id == id)
                    return true;
            }
            return false;
        }

        public bool ListContains(string name) {
            bool rt = false;
            AccessRight ar;
            // Uses a short counter and a direct cast, unlike Contains(Guid), so any item that is
            // not an AccessRight would throw InvalidCastException here. The break stops the scan
            // at the first matching name.
            for (short i = 0; i < List.Count; i++) {
                ar = (AccessRight)List[i];
                if (ar.Name == name) {
                    rt = true;
                    break;
                }
            }
            return rt;
        }

    }

    /// <summary>
    /// Group list with the same Add, indexer, Remove and IndexOf pattern as the other name-keyed
    /// collections above.
    /// </summary>
    public class GroupCollection : CollectionBase {
        public void Add(Group group) {
            List.Add(group);
        }

        public void Remove(int idx) {
            List.RemoveAt(idx);
        }

        public void Remove(string key) {
            Remove(IndexOf(key));
        }

        public Group this[int index] {
            get {
                return (Group)List[index];
            }
        }

        /// <summary>
        /// Returns the first Group whose Name matches exactly, or -1, which Remove(string) then
        /// passes to RemoveAt.
        /// </summary>
        public int IndexOf(string key) {
            for (int i = 0; i < List.Count; i++) {
                if (((Group)List[i]).Name == key)
                    return i;
            }
            return -1;
        }

    }


}
