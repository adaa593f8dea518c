/*
 * These are plain unit tests of the library helpers that need no installed or running GAP. They
 * cover GAP name ordering, HMI record sorting, the GAP API's pipe address, file-name checks and
 * result text, and the GAP link calls, which fail quietly.
 */
using System;
using System.Collections.Generic;
using GAPAPI;
using VALSAFEN.Rallarex.SidFile;
using Xunit;

// WinForms tests share one X display: run the test classes one after another.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Suite.Tests
{
    public class SidFileParserTests
    {
        [Fact]
        public void GapNameComparerSortsDigitRunsByValue()
        {
            var names = new List<string> { "AI_10", "AI_2", "AI_1B", "AO_1", "AI_02" };
            names.Sort(GapNameComparer.Compare);
            // Digit runs compare by value, so AI_1B comes first (1 < 2) and AI_10 comes after
            // AI_2. AI_02 and AI_2 have equal values and AI_02 comes first. Text before the digits
            // is compared first, so AO_1 sorts after every AI name.
            Assert.Equal(new[] { "AI_1B", "AI_02", "AI_2", "AI_10", "AO_1" }, names);
        }

        [Fact]
        public void HmiDataSortsByPromptAndRefusesOtherObjects()
        {
            var list = new List<NetsimHmiData> { new NetsimHmiData { promptString = "Speed" }, new NetsimHmiData { promptString = "Load" } };
            list.Sort();
            Assert.Equal("Load", list[0].promptString);
            // The comparison accepts only another NetsimHmiData, and passing a string throws.
            Assert.Throws<ArgumentException>(() => list[0].CompareTo("Load"));
        }
    }

    public class GapApiTests
    {
        [Fact]
        public void UriNamesTheNamedPipeOfTheProcess()
        {
            // The process id goes at the end of the pipe address, so each GAP process has its own
            // endpoint.
            Assert.Equal("net.pipe://localhost/GAP/APIService/42", API.Uri(42));
        }

        [Fact]
        public void FileNamesAreRecognisedByExtension()
        {
            // Only the final extension counts, so spaces and extra dots earlier in the name do not
            // matter.
            Assert.True(API.IsTemplateFileName(@"C:\t\MicroNet 1.02.TEMPLATE"));
            Assert.False(API.IsTemplateFileName("a.GAP4"));
            // The match ignores case (gap3 and GAP4 both pass) and accepts a trailing $.
            foreach (var name in new[] { "a.GAP4", "a.gap3", "a.GAP4$", "a.GAP3$" })
                Assert.True(API.IsProjectFileName(name), name);
            // Text after the extension, as in .bak, makes the name fail.
            Assert.False(API.IsProjectFileName("a.GAP4.bak"));
            Assert.False(API.IsProjectFileName("a.Template"));
        }

        [Fact]
        public void ResultsPrintTheirValue()
        {
            Assert.Equal("NOT_FOUND", new Result { ResultCode = ResultCode.NOT_FOUND }.ToString());
            Assert.Equal("AI_1 (AI)", new BlockPropertiesResult { Value = new BlockProperties { Name = "AI_1", Type = "AI" } }.ToString());
        }
    }

    // The GAP editor is reached over WCF named pipes, which can't run here: only the paths that
    // need no installed or running GAP.
    public class GapLinkTests
    {
        [Fact]
        public void WithoutGapNothingIsLinked()
        {
            Assert.Equal("", GapApiTools.GapApiMethods.GapExtension());
            Assert.False(GapApiTools.GapApiMethods.IsGapOpen("a.GAP4"));
            Assert.False(GoToGap.GoToGAP.CreateApiLink("a.GAP4"));
            Assert.False(GoToGap.GoToGAP.IsApiValid());
            // A null second argument throws even when no GAP is present.
            Assert.Throws<ArgumentNullException>(() => GapApiTools.GapApiMethods.CreateHwDatatable("a.GAP4", null));
        }
    }
}
