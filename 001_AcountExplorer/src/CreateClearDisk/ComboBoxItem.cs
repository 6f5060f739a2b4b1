/*
 * Pairs a key with display text for a combo box, and its ToString shows that text with spaces
 * trimmed from both ends.
 */
using System;

namespace CreateClearDisk
{
    class ComboBoxItem
    {
        private string key = "";
        private string value = "";

        public ComboBoxItem(string key, string value)
        {
            this.Key = key;
            this.Value = value;
        }

        public override string ToString()
        {
            // Only space characters are trimmed; tabs and other whitespace stay.
            return Value.Trim(new char[] { ' ' });
        }

        public string Key
        {
            get { return key; }
            set { key = value; }
        }

        public string Value
        {
            get { return value; }
            set { this.value = value; }
        }

    }
}
