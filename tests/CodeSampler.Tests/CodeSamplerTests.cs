using SysaVo.ChartFX.Internal.Sampler;
using Xunit;

public class CodeSamplerTests {
	[Fact]
	public void CSharpSnippetRuns() {
		var s = new CodeSampler();
		s.IsVBCode = false;
		s.ObjectType = "System.Text.StringBuilder";
		var sb = new System.Text.StringBuilder();
		s.Execute(sb, "chart1.Append(\"hi\");", false);
		Assert.Equal("hi", sb.ToString());
	}
}
