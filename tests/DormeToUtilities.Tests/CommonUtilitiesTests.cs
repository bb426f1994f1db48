/*
 * Checks two utility behaviours: loading an image from a path that does not exist still yields an
 * image, and loading that path again returns the same instance; sub-parameter lookup matches names
 * in any letter case and falls back to the given default.
 */
using DormeTo.Utilities;
using Xunit;

public class CommonUtilitiesTests
{
    [Fact]
    public void LoadImage_MissingFile_GivesTheCrossImageOnceLoaded()
    {
        var image = CommonUtilities.LoadImage("/nonexistent/missing.png");
        Assert.NotNull(image);
        Assert.Same(image, CommonUtilities.LoadImage("/nonexistent/missing.png"));
    }

    [Fact]
    public void AddSubParameter_SameNameInOtherCase_ReturnsTheExistingChild()
    {
        var parameter = new CommandLineParameter("import");
        parameter.AddSubParameter("file").AddData("plu.csv");
        Assert.Equal("plu.csv", parameter.AddSubParameter("FILE").GetParameterValueAt(0, null));
        Assert.Equal("none", parameter.GetSubParameterValueAt("other", 0, "none"));
    }
}
