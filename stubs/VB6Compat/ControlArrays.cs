// Stands in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (ButtonArray, LabelArray, ...):
// members joined by SetIndex raise the array's events with themselves as sender; GetIndex gives their index back.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public abstract class BaseControlArray : Component, ISupportInitialize, System.Collections.IEnumerable
    {
        protected readonly SortedDictionary<short, Control> items = new SortedDictionary<short, Control>();
        protected BaseControlArray() { }
        protected BaseControlArray(IContainer container) { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public System.Collections.IEnumerator GetEnumerator() => items.Values.GetEnumerator();
        public short Count => (short)items.Count;

        public short GetIndex(Control o)
        {
            foreach (var p in items) if (ReferenceEquals(p.Value, o)) return p.Key;
            throw new ArgumentException("Control is not a member of this array.");
        }

        public void SetIndex(Control o, short index)
        {
            items[index] = o;
            o.Click += (s, e) => Click?.Invoke(s, e);
            o.TextChanged += (s, e) => TextChanged?.Invoke(s, e);
            o.Enter += (s, e) => Enter?.Invoke(s, e);
            o.Leave += (s, e) => Leave?.Invoke(s, e);
            o.KeyDown += (s, e) => KeyDown?.Invoke(s, e);
            o.KeyPress += (s, e) => KeyPress?.Invoke(s, e);
            o.KeyUp += (s, e) => KeyUp?.Invoke(s, e);
            o.Validating += (s, e) => Validating?.Invoke(s, e);
            if (o is RadioButton r) r.CheckedChanged += (s, e) => CheckedChanged?.Invoke(s, e);
            if (o is CheckBox c)
            {
                c.CheckedChanged += (s, e) => CheckedChanged?.Invoke(s, e);
                c.CheckStateChanged += (s, e) => CheckStateChanged?.Invoke(s, e);
            }
        }

        /// <summary>
        /// Only these events are forwarded from the members. The compatibility library's arrays
        /// also raise other member events, such as MouseDown and GotFocus.
        /// </summary>
        public event EventHandler Click, TextChanged, Enter, Leave, CheckedChanged, CheckStateChanged;
        public event KeyEventHandler KeyDown, KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event CancelEventHandler Validating;
    }

    public abstract class ControlArray<T> : BaseControlArray where T : Control
    {
        protected ControlArray() { }
        protected ControlArray(IContainer container) : base(container) { }
        public T this[short index] => (T)items[index];
    }

    public class ButtonArray : ControlArray<Button> { public ButtonArray() { } public ButtonArray(IContainer c) : base(c) { } }
    public class LabelArray : ControlArray<Label> { public LabelArray() { } public LabelArray(IContainer c) : base(c) { } }
    public class TextBoxArray : ControlArray<TextBox> { public TextBoxArray() { } public TextBoxArray(IContainer c) : base(c) { } }
    public class RadioButtonArray : ControlArray<RadioButton> { public RadioButtonArray() { } public RadioButtonArray(IContainer c) : base(c) { } }
    public class CheckBoxArray : ControlArray<CheckBox> { public CheckBoxArray() { } public CheckBoxArray(IContainer c) : base(c) { } }
    public class GroupBoxArray : ControlArray<GroupBox> { public GroupBoxArray() { } public GroupBoxArray(IContainer c) : base(c) { } }
    public class PictureBoxArray : ControlArray<PictureBox> { public PictureBoxArray() { } public PictureBoxArray(IContainer c) : base(c) { } }
    public class MaskedTextBoxArray : ControlArray<MaskedTextBox> { public MaskedTextBoxArray() { } public MaskedTextBoxArray(IContainer c) : base(c) { } }

    // Stands in for the ADO binding collection of the upgraded forms; they only declare it.
    public class MBindingCollection { }
}
