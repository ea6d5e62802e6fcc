using Xunit;

public class JSUtilTests
{
    [Fact]
    public void EvalComputesArithmetic()
    {
        Assert.Equal(92.0, JSUtil.Util.Eval("1.5*60+2"));
    }
}
