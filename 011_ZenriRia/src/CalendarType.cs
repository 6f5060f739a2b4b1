/*
 * Lists two calendar kinds; Grid is 0, so it is the default.
 */
using System.Windows.Forms;

namespace ZenriRia
{
    public enum CalendarType
    {
        Grid,
        Combo
    }
}
