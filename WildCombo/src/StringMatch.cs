using System.Collections.Generic;

namespace WildCombo
{
    /// <summary>
    /// A source text that a pattern matched, cut into segments that alternate between
    /// matched and unmatched parts; StartsOnMatch tells whether the first segment is matched.
    /// </summary>
    public class StringMatch
    {
        public string Text { get; set; }

        public List<string> Segments { get; private set; }

        public bool StartsOnMatch { get; private set; }

        internal void SetSegments(List<string> segments)
        {
            Segments = segments;
        }

        internal void SetStartsOnMatch(bool startsOnMatch)
        {
            StartsOnMatch = startsOnMatch;
        }
    }
}
