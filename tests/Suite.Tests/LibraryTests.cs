using System;
using System.Collections.Generic;
using GAPAPI;
using VALSAFEN.Rallarex.SidFile;
using Xunit;

namespace Suite.Tests
{
    public class SidFileParserTests
    {
        [Fact]
        public void GapNameComparerSortsDigitRunsByValue()
        {
            var names = new List<string> { "AI_10", "AI_2", "AI_1B", "AO_1", "AI_02" };
            names.Sort(GapNameComparer.Compare);
            Assert.Equal(new[] { "AI_1B", "AI_02", "AI_2", "AI_10", "AO_1" }, names);
        }
    }

    public class GapApiTests
    {
        [Fact]
        public void UriNamesTheNamedPipeOfTheProcess()
        {
            Assert.Equal("net.pipe://localhost/GAP/APIService/42", API.Uri(42));
        }
    }
}
