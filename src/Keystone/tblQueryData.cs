/*
 * A data holder for one block record, where each instance either constructor creates is appended
 * to the static Nodes list. Code that makes temporary copies therefore also grows the list, and
 * ClearNodes and ProjectNodesCount act on that shared list.
 */
using System;
using System.Collections.Generic;
using System.Drawing;

namespace Keystone
{
    /// <summary>
    /// Block query data row, kept in a static list of nodes.
    /// </summary>
    public class tblQueryData
    {
        /// <summary>
        /// The string fields start as empty strings, so an unset property reads as "" rather than
        /// null unless null is assigned.
        /// </summary>
        private string _Category = "";
        private string _Blockname = "";
        private string _Type = "";
        private string _Rategroup = "";
        private string _Description = "";
        private string _Group = "";
        private string _Usage = "";
        private string _Units = "";
        private string _SheetCategory = "";
        private string _SheetDescription = "";
        private string _Module = "";
        /// <summary>
        /// _Sheet, _Position and the bool fields start at their defaults: 0, the point (0, 0) and
        /// false.
        /// </summary>
        private int _Sheet;
        private Point _Position;
        private bool _IsHardwareBlock;
        private string _Name = "";
        private string _FieldValue = "";
        private bool _Hide;
        private bool _ShowUnits;
        private bool _Linked;

        /// <summary>
        /// Public and mutable, so any code may add to, remove from or replace it; no locking is
        /// done.
        /// </summary>
        public static List<tblQueryData> Nodes = new List<tblQueryData>();

        /// <summary>
        /// Each instance registers itself here, whether or not the caller keeps a reference to it.
        /// </summary>
        public tblQueryData()
        {
            Nodes.Add(this);
        }
        /// <summary>
        /// Copies all nineteen fields of tbl; the strings are shared and the Point is copied by
        /// value. The copy is added to Nodes as a separate entry, so the list then holds both
        /// objects.
        /// </summary>
        public tblQueryData(tblQueryData tbl)
        {
            this._Category = tbl._Category;
            this._Blockname = tbl._Blockname;
            this._Type = tbl._Type;
            this._Rategroup = tbl._Rategroup;
            this._Description = tbl._Description;
            this._Group = tbl._Group;
            this._Usage = tbl._Usage;
            this._Units = tbl._Units;
            this._SheetCategory = tbl._SheetCategory;
            this._SheetDescription = tbl._SheetDescription;
            this._Module = tbl._Module;
            this._Sheet = tbl._Sheet;
            this._Position = tbl._Position;
            this._IsHardwareBlock = tbl._IsHardwareBlock;
            this._Name = tbl._Name;
            this._FieldValue = tbl._FieldValue;
            this._Hide = tbl._Hide;
            this._ShowUnits = tbl._ShowUnits;
            this._Linked = tbl._Linked;
            Nodes.Add(this);
        }
        public string Category
        {
            get { return this._Category; }
            set { this._Category = value; }
        }
        public string Blockname
        {
            get { return this._Blockname; }
            set { this._Blockname = value; }
        }
        public string Type
        {
            get { return this._Type; }
            set { this._Type = value; }
        }
        public string Rategroup
        {
            get { return this._Rategroup; }
            set { this._Rategroup = value; }
        }
        public string Description
        {
            get { return this._Description; }
            set { this._Description = value; }
        }
        public string Group
        {
            get { return this._Group; }
            set { this._Group = value; }
        }
        public string Usage
        {
            get { return this._Usage; }
            set { this._Usage = value; }
        }
        public string Units
        {
            get { return this._Units; }
            set { this._Units = value; }
        }
        public string SheetCategory
        {
            get { return this._SheetCategory; }
            set { this._SheetCategory = value; }
        }
        public string SheetDescription
        {
            get { return this._SheetDescription; }
            set { this._SheetDescription = value; }
        }
        public string Module
        {
            get { return this._Module; }
            set { this._Module = value; }
        }
        public int Sheet
        {
            get { return this._Sheet; }
            set { this._Sheet = value; }
        }
        /// <summary>
        /// Point is a struct, so the getter returns a copy; to move a node, assign a whole new
        /// Point.
        /// </summary>
        public Point Position
        {
            get { return this._Position; }
            set { this._Position = value; }
        }
        public bool IsHardwareBlock
        {
            get { return this._IsHardwareBlock; }
            set { this._IsHardwareBlock = value; }
        }
        public string Name
        {
            get { return this._Name; }
            set { this._Name = value; }
        }
        public string FieldValue
        {
            get { return this._FieldValue; }
            set { this._FieldValue = value; }
        }
        public bool Hide
        {
            get { return this._Hide; }
            set { this._Hide = value; }
        }
        public bool ShowUnits
        {
            get { return this._ShowUnits; }
            set { this._ShowUnits = value; }
        }
        public bool Linked
        {
            get { return this._Linked; }
            set { this._Linked = value; }
        }
        /// <summary>
        /// Reads whichever list Nodes currently refers to, so it counts copies as well as new
        /// instances.
        /// </summary>
        public static int ProjectNodesCount
        {
            get { return Nodes.Count; }
        }
        /// <summary>
        /// Replaces the list rather than clearing it: code holding the old list object still sees
        /// the old nodes, and the nodes themselves are not changed.
        /// </summary>
        public static void ClearNodes()
        {
            tblQueryData.Nodes = new List<tblQueryData>();
        }
    }
}
