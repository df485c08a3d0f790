// Stand-in for the third-party control library: the editor helper types (enums, event
// arguments, buttons, list items) that 002_PCShutdown uses.
using System;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { NoBorder, Simple, HotFlat }
    public enum ButtonPredefines { Combo, Up }
    public enum PictureSizeMode { Zoom }
    public enum ProgressViewStyle { Solid, Broken }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }

    // The Windows Forms control beneath draws its own buttons; these are held only.
    public class EditorButton
    {
        public EditorButton() { }
        /// <summary>
        /// The kind is ignored in this stub, unlike the library, whose constructor sets the
        /// button's Kind.
        /// </summary>
        public EditorButton(ButtonPredefines kind) { }
    }

    public class ChangingEventArgs : CancelEventArgs { }

    public class ItemCheckEventArgs : EventArgs
    {
        public ItemCheckEventArgs(int index, CheckState state) { Index = index; State = state; }
        public int Index { get; }
        public CheckState State { get; }
    }

    public class MaskProperties
    {
        readonly Control owner;
        string mask;
        internal MaskProperties(Control owner) { this.owner = owner; }

        // A date-time picker shows its value by the mask.
        public string EditMask
        {
            get { return mask; }
            set
            {
                mask = value;
                if (owner is DateTimePicker d) { d.Format = DateTimePickerFormat.Custom; d.CustomFormat = value; }
            }
        }
    }

    // The items of a list or combo box, kept in the Windows Forms control's own list.
    public class ListItemCollection
    {
        protected readonly IList List;
        readonly Action begin, end;

        internal ListItemCollection(IList list, Action begin, Action end) { List = list; this.begin = begin; this.end = end; }

        public int Count => List.Count;
        public object this[int index] { get { return List[index]; } set { List[index] = value; } }
        public int Add(object item) => List.Add(item);
        public void AddRange(object[] items) { foreach (object item in items) List.Add(item); }
        public void Remove(object item) => List.Remove(item);
        public void Clear() => List.Clear();
        public void BeginUpdate() => begin();
        public void EndUpdate() => end();
    }

    public class CheckedListBoxItem
    {
        readonly CheckedListBoxControl owner;
        object value;
        internal CheckedListBoxItem(CheckedListBoxControl owner, object value) { this.owner = owner; this.value = value; }

        int Index => owner.BaseItems.IndexOf(this);

        public object Value
        {
            get { return value; }
            set { this.value = value; if (Index >= 0) owner.BaseItems[Index] = this; }
        }
        public CheckState CheckState
        {
            get { return owner.GetItemCheckState(Index); }
            set { owner.SetItemCheckState(Index, value); }
        }
        public override string ToString() => Convert.ToString(value);
    }

    public class CheckedListBoxItemCollection : ListItemCollection
    {
        readonly CheckedListBoxControl owner;
        internal bool Adding;

        internal CheckedListBoxItemCollection(CheckedListBoxControl owner)
            : base(owner.BaseItems, owner.BeginUpdate, owner.EndUpdate) { this.owner = owner; }

        public new CheckedListBoxItem this[int index] => (CheckedListBoxItem)List[index];

        // Adding an item sets its state without raising ItemCheck; every item can be checked.
        public int Add(object value, bool isChecked) => Add(value, isChecked ? CheckState.Checked : CheckState.Unchecked);
        public int Add(object value, CheckState checkState, bool enabled = true)
        {
            Adding = true;
            try { return owner.BaseItems.Add(new CheckedListBoxItem(owner, value), checkState); }
            finally { Adding = false; }
        }
    }
}
