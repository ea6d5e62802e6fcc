using Microsoft.VisualBasic.CompilerServices;

namespace WildCombo
{
    public enum StringMatchingMethod
    {
        NoWildcards, 
        /// <summary>
        /// <para>The "*" wildcard allows you to map out parts of the source text that you know nothing about.</para>
        /// For example:
        /// <list type="bullet">
        /// <item>
        /// <term>The pattern "M*ina" would match the source string "Mina"</term>
        /// </item>
        /// <item>
        /// <term>The pattern "Color*" would match the source string "Colors"</term>
        /// </item>
        /// <item>
        /// <term>The pattern "Color*" would match the source string "Colorful"</term>
        /// </item>
        /// <item>
        /// <term>The pattern "*Color" would match the source string "FullColor"</term>
        /// </item>
        /// <item>
        /// <term>The pattern "*Color" would match the source string "LargeColor"</term>
        /// </item>
        /// </list> 
        /// </summary>
        UseWildcards, 
        UseRegexs
    }
}
