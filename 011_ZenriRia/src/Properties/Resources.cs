// ZenriRia.Properties.Resources: the button images named by the forms. Their image files were not shipped, so each is null and the buttons show their text.
using System.Drawing;

namespace ZenriRia.Properties
{
    /// <summary>
    /// Every property returns null and is re-read on each access, with nothing cached. Assigning
    /// one to a control's Image leaves that control without a picture, and reading a member such as
    /// Width from a returned value throws NullReferenceException.
    /// </summary>
    internal static class Resources
    {
        /// <summary>
        /// Callers refer to these members by name, so each name, including the numbered ones, must
        /// stay as spelled for those references to compile.
        /// </summary>
        internal static Bitmap Calendar => null;
        internal static Bitmap Check => null;
        internal static Bitmap _1434297714_Edit_24x24 => null;
        internal static Bitmap _1434297766_Edit_16x16 => null;
        internal static Bitmap _1434297819_Print_16x16 => null;
        internal static Bitmap _1434297819_Table_16x16 => null;
        internal static Bitmap _1434297843_Search_16x16 => null;
        internal static Bitmap _1434298155_trash => null;
        internal static Bitmap _1434298316_add => null;
        internal static Bitmap _1434298856_excel => null;
        internal static Bitmap _1434299074_tick_circle_frame => null;
        internal static Bitmap bank => null;
        internal static Bitmap briefcase => null;
        internal static Bitmap camera => null;
        internal static Bitmap cancel => null;
        internal static Bitmap cash => null;
        internal static Bitmap database_add_icon => null;
        internal static Bitmap db_cancel => null;
        internal static Bitmap delete => null;
        internal static Bitmap doc_excel => null;
        internal static Bitmap doc_excel1 => null;
        internal static Bitmap down_32 => null;
        internal static Bitmap exit1 => null;
        internal static Bitmap filter => null;
        internal static Bitmap filter_2 => null;
        internal static Bitmap ok => null;
        internal static Bitmap plus => null;
        internal static Bitmap search => null;
        internal static Bitmap searchnext => null;
        internal static Bitmap up_32 => null;
        internal static Bitmap view => null;
    }
}
