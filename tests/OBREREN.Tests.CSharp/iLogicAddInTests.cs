using System.IO;
using Inventor;
using OBREREN.Cad.iLogicAddIn;
using Xunit;

namespace OBREREN.Tests
{
    // The iLogic add-in, started as the host starts it, runs the jobs of its XML file on document events.
    public class iLogicAddInTests
    {
        [Fact]
        public void DocumentEventsRunRulesAndButtonsByTypeAndUserProperty()
        {
            string xmlFile = Path.Combine(Path.GetDirectoryName(typeof(StandardAddInServer).Assembly.Location), "InventorJobs.xml");
            // DocumentType 'Document' lets CheckStatus run before saving any type, but only when
            // Status equals 'freigegeben'.
            File.WriteAllText(xmlFile, @"<InventorJobs>
  <TimingBefore>
    <OnSaveDocument>
      <iLogicJob Name='CheckStatus' DocumentType='Document'><Condition UserProperty='Status' RunIfValue='freigegeben'/></iLogicJob>
    </OnSaveDocument>
  </TimingBefore>
  <TimingAfter>
    <OnNewDocument>
      <iLogicJob Name='PartRule' DocumentType='Part'/>
      <iLogicJob Name='AssemblyRule' DocumentType='Assembly'/>
      <RunButton ButtonInternalName='AppZoomallCmd' DocumentType='Assembly'/>
    </OnNewDocument>
  </TimingAfter>
</InventorJobs>");
            try
            {
                var app = new StandInApplication();
                var server = new StandardAddInServer();
                server.Activate(app.AddAddIn(server), true);

                // The host names new documents by type and count, so these become Part1 and
                // Assembly1.
                app.New("Part");
                app.New("Assembly");
                // Part1 is made active again so the saves below apply to it.
                app.Activate("Part1");
                app.Save();                                  // no property Status: skipped
                app.SetUserProperty("Status", "neu");
                app.Save();                                  // other value: skipped
                app.SetUserProperty("Status", "freigegeben");
                app.Save();
                // After deactivation the new part must run nothing, so PartRule appears only once
                // in the list.
                server.Deactivate();
                app.New("Part");

                Assert.Equal(new[] { "PartRule on Part1", "AssemblyRule on Assembly1", "CheckStatus on Part1" }, app.RulesRun);
                // The RunButton job is limited to assemblies, so only the new assembly executes
                // the zoom command.
                Assert.Equal(new[] { "AppZoomallCmd" }, app.CommandsExecuted);
            }
            finally
            {
                File.Delete(xmlFile);
            }
        }

        [Fact]
        public void JobsFileWithOnlyAfterJobsAndACommentLoadsAndRunsItsJobs()
        {
            string xmlFile = Path.Combine(Path.GetDirectoryName(typeof(StandardAddInServer).Assembly.Location), "InventorJobs.xml");
            // This file has no TimingBefore section and has a comment among the jobs; the add-in
            // must load both.
            File.WriteAllText(xmlFile, @"<InventorJobs>
  <TimingAfter>
    <OnNewDocument>
      <!-- defaults of a new part -->
      <iLogicJob Name='PartRule' DocumentType='Part'/>
    </OnNewDocument>
  </TimingAfter>
</InventorJobs>");
            try
            {
                var app = new StandInApplication();
                var server = new StandardAddInServer();
                server.Activate(app.AddAddIn(server), true);

                app.New("Part");
                // With no before-save jobs, saving adds nothing to the rules run.
                app.Save();

                Assert.Equal(new[] { "PartRule on Part1" }, app.RulesRun);
            }
            finally
            {
                File.Delete(xmlFile);
            }
        }
    }
}
