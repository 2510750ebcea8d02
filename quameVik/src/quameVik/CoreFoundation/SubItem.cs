/*
 * Gives each item a string ID, an overridable key and a change state, and ties ID creation to that
 * state. New items and items set back to New get a fresh GUID, while items built from a known ID
 * start as Modify.
 */
using System;

namespace quameVik.CoreFoundation
{
    public class SubItem
    {
        string mStrID;
        protected string mKey;
        ChangeType mChangeState;

        public string ID
        {
            get { return mStrID; }
            set { mStrID = value; }
        }

        public virtual string Key
        {
            get { return mKey; }
            set { mKey = value; }
        }
        public static string NewGuidString()
        {
            // The "N" format gives 32 hex digits without hyphens.
            return System.Guid.NewGuid().ToString("N");
        }

        public SubItem()
        {
            this.mChangeState = ChangeType.New;
            this.mStrID = SubItem.NewGuidString();
        }

        public SubItem(string strID)
        {
            this.mChangeState = ChangeType.Modify;
            this.mStrID = strID;
        }

        public ChangeType ChangeType
        {
            get { return mChangeState; }
            set
            {
                this.mChangeState = value;
                if (value == ChangeType.New)
                    this.mStrID = SubItem.NewGuidString();
            }

        }
    }
}
