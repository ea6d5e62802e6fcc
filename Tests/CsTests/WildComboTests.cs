using System;
using WildCombo;
using Xunit;

public class WildComboTests
{
    // Typing into the box raises TextUpdate; this raises it the same way.
    private class TypedCombo : EasyCompletionComboBox
    {
        public void Type(string text)
        {
            Text = text;
            OnTextUpdate(EventArgs.Empty);
        }
    }

    [Theory]
    [InlineData("*arl*", 2)]
    [InlineData("*xyz*", -1)]
    public void TypedWildcardSelectsFirstMatchingItem(string pattern, int selected)
    {
        var combo = new TypedCombo { MatchingMethod = StringMatchingMethod.UseWildcards };
        combo.Items.AddRange(new object[] { "Alpha", "Bravo", "Charlie" });
        combo.Type(pattern);
        Assert.Equal(selected, combo.SelectedIndex);
        Assert.Equal(pattern, combo.Text);
    }

    [Fact]
    public void RegexMatchSplitsSourceAroundFirstMatch()
    {
        var match = new StringMatcher(StringMatchingMethod.UseRegexs, "R+A").Match("Bravo");
        Assert.Equal(new[] { "B", "ra", "vo" }, match.Segments);
        Assert.False(match.StartsOnMatch);
    }
}
