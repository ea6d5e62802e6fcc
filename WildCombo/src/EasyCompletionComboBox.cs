using System;
using System.Windows.Forms;

namespace WildCombo
{
    /// <summary>
    /// A ComboBox whose typed text selects the first item that the text, read as a pattern of
    /// MatchingMethod, matches; a pattern that matches no item selects nothing.
    /// </summary>
    public class EasyCompletionComboBox : ComboBox
    {
        public StringMatchingMethod MatchingMethod { get; set; }

        protected override void OnTextUpdate(EventArgs e)
        {
            base.OnTextUpdate(e);
            var typed = Text;
            var matcher = new StringMatcher(MatchingMethod, typed);
            var found = -1;
            for (var index = 0; index < Items.Count; index++)
            {
                if (matcher.Match(GetItemText(Items[index])) != null)
                {
                    found = index;
                    break;
                }
            }

            // Selecting an item replaces the text, so the typed pattern is put back afterwards.
            SelectedIndex = found;
            if (found == -1 || Text != typed)
            {
                Text = typed;
                SelectionStart = typed.Length;
            }
        }
    }
}
