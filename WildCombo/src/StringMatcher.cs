/*
 * Tests a source string against a pattern in one of three ways, plain in-order character search,
 * '*' wildcards or a regular expression, and reports the match as alternating unmatched and
 * matched pieces of the original text. The constructor prepares the pattern once and stores it as
 * an untyped object, then binds the matching routine for the chosen method to the Match delegate.
 * Each routine reads that prepared pattern and returns null on failure. Comparisons use lowercased
 * copies, while the segments are cut from the source in its original case.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Text.RegularExpressions;

namespace WildCombo
{
    /// <summary>
    /// Each instance is fixed to one pattern and one method, so callers invoke Match(source)
    /// repeatedly without re-preparing anything.
    /// </summary>
    public class StringMatcher
    {
        /// <summary>
        /// Returns null when the source does not match, otherwise a StringMatch whose segments
        /// rebuild the full source text.
        /// </summary>
        public delegate StringMatch MatchDelegate(string source);
        /// <summary>
        /// Bound to an instance method in the constructor, so the delegate carries this object's
        /// prepared pattern with it.
        /// </summary>
        private MatchDelegate matchFunction;
        /// <summary>
        /// Holds a lowercased string for the plain and wildcard methods and a Regex, or null for an
        /// invalid expression, for the regex method; each routine casts it back.
        /// </summary>
        private readonly object preparedPattern;
        /// <summary>
        /// A null pattern throws here for the plain and wildcard methods, because both prepare it
        /// by calling string members on it.
        /// </summary>
        public StringMatcher(StringMatchingMethod method, string pattern)
        {
            switch (method)
            {
                case StringMatchingMethod.NoWildcards:
                {
                    preparedPattern = PreparePlainPattern(pattern);
                    SetMatch(MatchPlain);
                    break;
                }

                case StringMatchingMethod.UseWildcards:
                {
                    preparedPattern = PrepareWildcardPattern(pattern);
                    SetMatch(MatchWildcards);
                    break;
                }

                case StringMatchingMethod.UseRegexs:
                {
                    preparedPattern = PrepareRegexPattern(pattern);
                    SetMatch(MatchRegex);
                    break;
                }

                default:
                {
                    // Reached only for values cast to the enum that are not one of its three
                    // members.
                    throw new ArgumentException("unknown StringMatchingMethod value");
                }
            }
        }

        public MatchDelegate Match
        {
            get
            {
                return matchFunction;
            }
        }

        private void SetMatch(MatchDelegate function)
        {
            matchFunction = function;
        }

        /// <summary>
        /// Lowercased once so that MatchPlain only has to lowercase the source on each call.
        /// </summary>
        private static object PreparePlainPattern(string pattern)
        {
            return pattern.ToLower();
        }

        /// <summary>
        /// Finds each pattern character, in order, somewhere after the previous one, skipping any
        /// characters in between. Pattern "ac" against "AbC" gives segments ["A", "b", "C"] with
        /// StartsOnMatch true. An empty pattern never sets matchedAll, so it matches nothing.
        /// </summary>
        private StringMatch MatchPlain(string source)
        {
            int sourceIndex;
            List<string> segments;
            int patternIndex;
            int sourceLength;
            int segmentStart;
            StringMatch result;
            var pattern = preparedPattern.ToString();
            int patternLength;
            bool startsOnMatch;
            bool matchedAll;
            // Characters are compared on the lowercased copy, but the segments are cut from the
            // original source so their case is kept.
            var lowerSource = source.ToLower();
            segments = new List<string>();
            sourceIndex = 0;
            patternLength = pattern.Length;
            sourceLength = source.Length;
            startsOnMatch = false;
            matchedAll = false;
            checked
            {
                var lastPatternIndex = patternLength - 1;
                for (patternIndex = 0; patternIndex <= lastPatternIndex; patternIndex = patternIndex + 1)
                {
                    segmentStart = sourceIndex;
                    while (sourceIndex < sourceLength)
                    {
                        if (lowerSource[sourceIndex] == pattern[patternIndex])
                        {
                            // Becomes true only when the final pattern character has been found;
                            // running out of source earlier leaves it false and the result null.
                            matchedAll = patternIndex == patternLength - 1;
                            // Unmatched characters were skipped, so that gap and the matched
                            // character are added as two new segments to keep the list
                            // alternating.
                            if (segmentStart != sourceIndex)
                            {
                                segments.Add(source.Substring(segmentStart, sourceIndex - segmentStart));
                                segments.Add(source.Substring(sourceIndex, 1));
                            }
                            else if (segments.Count == 0)
                            {
                                segments.Add(source.Substring(sourceIndex, 1));
                                startsOnMatch = true;
                            }
                            else
                            {
                                // An adjacent match extends the last segment, which is always a
                                // matched one at this point, instead of starting a new one.
                                segments[segments.Count - 1] += source[sourceIndex].ToString();
                            }

                            sourceIndex = sourceIndex + 1;
                            break;
                        }

                        sourceIndex = sourceIndex + 1;
                    }

                    // Once the source is used up, no further pattern character can be found, so
                    // the loop stops early.
                    if (sourceIndex >= sourceLength)
                    {
                        break;
                    }
                }
            }

            if (!matchedAll)
            {
                result = null;
            }
            else
            {
                // Any text after the last matched character becomes a final unmatched segment.
                if (sourceIndex < sourceLength)
                {
                    segments.Add(source.Substring(sourceIndex, sourceLength - sourceIndex));
                }

                StringMatch match = new StringMatch{Text = source};
                match.SetSegments(segments);
                match.SetStartsOnMatch(startsOnMatch);
                result = match;
            }

            return result;
        }

        /// <summary>
        /// Ensures the pattern starts with a single '*' and collapses runs of stars, then
        /// lowercases it. "a**b" becomes "*a*b", and an empty pattern becomes "*".
        /// </summary>
        private static object PrepareWildcardPattern(string pattern)
        {
            int index;
            var builder = new StringBuilder(pattern.StartsWith("*") ? string.Empty : "*");
            var length = pattern.Length;
            checked
            {
                var lastIndex = length - 1;
                for (index = 0; index <= lastIndex; index = index + 1)
                {
                    char current;
                    current = pattern[index];
                    if (current == '*')
                    {
                        // Skips the whole run of stars. The character after the run is appended
                        // here, and the for-loop increment then steps past it.
                        while (index < length && pattern[index] == '*')
                        {
                            index += 1;
                        }

                        builder.Append('*');
                        if (index < length)
                        {
                            builder.Append(pattern[index]);
                        }
                    }
                    else
                    {
                        builder.Append(current);
                    }
                }
            }

            return builder.ToString().ToLower();
        }

        /// <summary>
        /// Keeps Segments alternating between matched and unmatched text by merging the new text
        /// into the last segment when both are of the same kind.
        /// </summary>
        private static void AddSegment(StringMatch match, string text, bool isMatch)
        {
            if (match.Segments.Count == 0)
            {
                match.SetStartsOnMatch(isMatch);
                match.Segments.Add(text);
                return;
            }

            // The left side works out whether the last segment is a match: with StartsOnMatch
            // true, an odd count means the last segment is a match. For example, count 2 with
            // StartsOnMatch true means the last segment is unmatched, so a match starts a new one.
            if ((((match.Segments.Count % 2 != 0) == match.StartsOnMatch) == isMatch))
            {
                checked
                {
                    match.Segments[match.Segments.Count - 1] += text;
                }
            }
            else
            {
                match.Segments.Add(text);
            }
        }

        /// <summary>
        /// Matches the starred pattern greedily and backtracks to the most recent star on a
        /// mismatch. Because the prepared pattern starts with '*', the match may begin anywhere.
        /// Source left over once the pattern is used up becomes a trailing unmatched segment, so
        /// "c*r" against "Color" gives ["C", "olo", "r"] with StartsOnMatch true.
        /// </summary>
        private StringMatch MatchWildcards(string source)
        {
            var sourceIndex = 0;
            // lastStar is the pattern index just after the latest star, restartIndex is the next
            // source position to retry from, segmentStart is where the text covered by that star
            // begins, and runStart is where the current literal run began, or -1.
            var lastStar = -1;
            var runStart = -1;
            var segmentStart = -1;
            var restartIndex = -1;
            StringMatch result = new StringMatch{Text = source};
            result.SetSegments(new List<string>());
            result.SetStartsOnMatch(false);
            int patternIndex;
            var pattern = preparedPattern.ToString();
            int patternLength;
            int sourceLength;
            var lowerSource = source.ToLower();
            patternIndex = 0;
            patternLength = pattern.Length;
            sourceLength = source.Length;
            checked
            {
                // Checks any literal text before the first star character by character, and
                // rejects the source on the first difference.
                while (patternIndex != patternLength && (sourceIndex != sourceLength && pattern[patternIndex] != '*'))
                {
                    if (lowerSource[sourceIndex] != pattern[patternIndex])
                    {
                        return null;
                    }

                    sourceIndex += 1;
                    patternIndex += 1;
                }

                if (sourceIndex != 0)
                {
                    AddSegment(result, source.Substring(0, sourceIndex), true);
                }

                if (patternIndex != patternLength)
                {
                    while (sourceIndex != sourceLength)
                    {
                        if (pattern[patternIndex] == '*')
                        {
                            patternIndex += 1;
                            if (patternIndex == patternLength)
                            {
                                break;
                            }

                            // A new star closes the previous star's region: text up to runStart is
                            // unmatched and the run after it is matched.
                            if (lastStar != patternIndex)
                            {
                                if (lastStar >= 0)
                                {
                                    if (segmentStart != runStart)
                                    {
                                        AddSegment(result, source.Substring(segmentStart, runStart - segmentStart), false);
                                    }

                                    if (runStart != sourceIndex)
                                    {
                                        AddSegment(result, source.Substring(runStart, sourceIndex - runStart), true);
                                    }
                                }

                                segmentStart = sourceIndex;
                                runStart = -1;
                            }

                            lastStar = patternIndex;
                            // The star first tries to match zero characters; each mismatch later
                            // makes it cover one more source character.
                            restartIndex = sourceIndex + 1;
                        }
                        else if (lowerSource[sourceIndex] == pattern[patternIndex])
                        {
                            if (runStart == -1)
                            {
                                runStart = sourceIndex;
                            }

                            sourceIndex += 1;
                            patternIndex += 1;
                        }
                        else
                        {
                            // Backtracking sends the pattern back to just after the last star,
                            // moves the source on by one, and drops the partial run.
                            patternIndex = lastStar;
                            sourceIndex = restartIndex;
                            restartIndex += 1;
                            runStart = -1;
                        }

                        // The pattern is fully used, so the rest of the source is left for the
                        // trailing unmatched segment.
                        if (patternIndex == patternLength)
                        {
                            break;
                        }
                    }

                    // Trailing stars can match the empty remainder once the source runs out.
                    while (patternIndex != patternLength && pattern[patternIndex] == '*')
                    {
                        patternIndex += 1;
                    }
                }

                // Literal pattern characters are left over after the source ran out, so there is
                // no match.
                if (patternIndex != patternLength)
                {
                    return null;
                }

                // Flushes the region of the last star. If no run was started, the whole region is
                // unmatched.
                if (lastStar != patternIndex && segmentStart != -1)
                {
                    if (runStart == -1)
                    {
                        AddSegment(result, source.Substring(segmentStart, sourceIndex - segmentStart), false);
                    }
                    else
                    {
                        if (runStart != segmentStart)
                        {
                            AddSegment(result, source.Substring(segmentStart, runStart - segmentStart), false);
                        }

                        if (runStart != sourceIndex)
                        {
                            AddSegment(result, source.Substring(runStart, sourceIndex - runStart), true);
                        }
                    }
                }

                // With an empty pattern, which is prepared as "*", nothing is flushed earlier, so
                // the whole source ends up here as one unmatched segment.
                if (sourceIndex != sourceLength)
                {
                    AddSegment(result, source.Substring(sourceIndex, sourceLength - sourceIndex), false);
                }

                return result;
            }
        }

        /// <summary>
        /// An invalid expression, or a null pattern, is stored as null so that every later match
        /// call returns null instead of throwing.
        /// </summary>
        private static object PrepareRegexPattern(string pattern)
        {
            try
            {
                return new Regex(pattern, RegexOptions.IgnoreCase);
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Uses only the first regex match, so there are at most three segments: the text before
        /// it, the match and the rest.
        /// </summary>
        private StringMatch MatchRegex(string source)
        {
            if (preparedPattern == null)
            {
                return null;
            }

            var regex = (Regex)preparedPattern;
            var segments = new List<string>();
            var startsOnMatch = false;
            var matched = false;
            checked
            {
                var position = 0;
                // The search is case-insensitive because of the option set when the pattern was
                // prepared.
                var match = regex.Match(source, position);
                if (match.Success)
                {
                    matched = true;
                    // A match at position 0 makes the match the first segment. A zero-length
                    // match, such as "x*" against "abc", still succeeds and adds an empty first
                    // segment.
                    if (match.Index == position)
                    {
                        if (match.Index == 0)
                        {
                            startsOnMatch = true;
                        }

                        segments.Add(source.Substring(match.Index, match.Length));
                    }
                    else
                    {
                        segments.Add(source.Substring(position, match.Index - position));
                        segments.Add(source.Substring(match.Index, match.Length));
                    }

                    position = match.Index + match.Length;
                }

                if (!matched)
                {
                    return null;
                }
                else
                {
                    if (position < source.Length)
                    {
                        segments.Add(source.Substring(position, source.Length - position));
                    }

                    StringMatch result = new StringMatch{Text = source};
                    result.SetSegments(segments);
                    result.SetStartsOnMatch(startsOnMatch);
                    return result;
                }
            }
        }
    }
}
