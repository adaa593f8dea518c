namespace Keystone
{
    partial class FormKeystone
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.groupBoxScript = new System.Windows.Forms.GroupBox();
            this.labelScriptLocation = new System.Windows.Forms.Label();
            this.textBoxScriptLocation = new System.Windows.Forms.TextBox();
            this.buttonBrowseScriptLocation = new System.Windows.Forms.Button();
            this.labelScriptName = new System.Windows.Forms.Label();
            this.textBoxScriptName = new System.Windows.Forms.TextBox();
            this.labelNce1Control = new System.Windows.Forms.Label();
            this.textBoxNce1Control = new System.Windows.Forms.TextBox();
            this.buttonBrowseNce1Control = new System.Windows.Forms.Button();
            this.labelNce1Ip = new System.Windows.Forms.Label();
            this.textBoxNce1Ip = new System.Windows.Forms.TextBox();
            this.labelNce1DynamicIo = new System.Windows.Forms.Label();
            this.textBoxNce1DynamicIo = new System.Windows.Forms.TextBox();
            this.buttonBrowseNce1DynamicIo = new System.Windows.Forms.Button();
            this.labelModel = new System.Windows.Forms.Label();
            this.textBoxModel = new System.Windows.Forms.TextBox();
            this.buttonBrowseModel = new System.Windows.Forms.Button();
            this.buttonAddNce = new System.Windows.Forms.Button();
            this.buttonAddModel = new System.Windows.Forms.Button();
            this.buttonAddProgram = new System.Windows.Forms.Button();
            this.flowLayoutPanelRows = new System.Windows.Forms.FlowLayoutPanel();
            this.checkBoxUseDynamicIo = new System.Windows.Forms.CheckBox();
            this.checkBoxDemo = new System.Windows.Forms.CheckBox();
            this.checkBoxStartComms = new System.Windows.Forms.CheckBox();
            this.checkBoxStartATComms = new System.Windows.Forms.CheckBox();
            this.checkBoxRunControlsMin = new System.Windows.Forms.CheckBox();
            this.checkBoxRunModelsMin = new System.Windows.Forms.CheckBox();
            this.checkBoxStartControls = new System.Windows.Forms.CheckBox();
            this.checkBoxPause = new System.Windows.Forms.CheckBox();
            this.checkBoxSpecifyIp = new System.Windows.Forms.CheckBox();
            this.buttonBuildBat = new System.Windows.Forms.Button();
            this.buttonBuildPs1 = new System.Windows.Forms.Button();
            this.buttonAnalyze = new System.Windows.Forms.Button();
            this.groupBoxBlocks = new System.Windows.Forms.GroupBox();
            this.labelBlockSource = new System.Windows.Forms.Label();
            this.textBoxBlockSource = new System.Windows.Forms.TextBox();
            this.buttonBrowseBlockSource = new System.Windows.Forms.Button();
            this.labelTabs = new System.Windows.Forms.Label();
            this.textBoxTabs = new System.Windows.Forms.TextBox();
            this.buttonBrowseTabs = new System.Windows.Forms.Button();
            this.checkBoxDescription = new System.Windows.Forms.CheckBox();
            this.checkBoxUnits = new System.Windows.Forms.CheckBox();
            this.checkBoxGroup = new System.Windows.Forms.CheckBox();
            this.checkBoxUsage = new System.Windows.Forms.CheckBox();
            this.labelEarlierWorkbook = new System.Windows.Forms.Label();
            this.textBoxEarlierWorkbook = new System.Windows.Forms.TextBox();
            this.buttonBrowseEarlierWorkbook = new System.Windows.Forms.Button();
            this.labelNewWorkbook = new System.Windows.Forms.Label();
            this.textBoxNewWorkbook = new System.Windows.Forms.TextBox();
            this.buttonBrowseNewWorkbook = new System.Windows.Forms.Button();
            this.labelMustMatch = new System.Windows.Forms.Label();
            this.checkBoxMatchDescription = new System.Windows.Forms.CheckBox();
            this.checkBoxMatchBlockName = new System.Windows.Forms.CheckBox();
            this.checkBoxMatchCategory = new System.Windows.Forms.CheckBox();
            this.buttonDynamicIo = new System.Windows.Forms.Button();
            this.checkBoxUsageInColumn1 = new System.Windows.Forms.CheckBox();
            this.buttonTabFiles = new System.Windows.Forms.Button();
            this.groupBoxXgap = new System.Windows.Forms.GroupBox();
            this.labelXgapTabs = new System.Windows.Forms.Label();
            this.textBoxXgapTabs = new System.Windows.Forms.TextBox();
            this.buttonBrowseXgapTabs = new System.Windows.Forms.Button();
            this.labelXref = new System.Windows.Forms.Label();
            this.textBoxXref = new System.Windows.Forms.TextBox();
            this.buttonBrowseXref = new System.Windows.Forms.Button();
            this.buttonXgap = new System.Windows.Forms.Button();
            this.groupBoxGapGap = new System.Windows.Forms.GroupBox();
            this.labelProjects = new System.Windows.Forms.Label();
            this.textBoxProjects = new System.Windows.Forms.TextBox();
            this.buttonBrowseProjects = new System.Windows.Forms.Button();
            this.checkBoxNoDefault = new System.Windows.Forms.CheckBox();
            this.checkBoxNoModel = new System.Windows.Forms.CheckBox();
            this.checkBoxGap3 = new System.Windows.Forms.CheckBox();
            this.checkBoxExternalModel = new System.Windows.Forms.CheckBox();
            this.buttonGapGap = new System.Windows.Forms.Button();
            this.labelDatabase = new System.Windows.Forms.Label();
            this.textBoxDatabase = new System.Windows.Forms.TextBox();
            this.buttonBrowseDatabase = new System.Windows.Forms.Button();
            this.buttonSaveDatabase = new System.Windows.Forms.Button();
            this.groupBoxScript.SuspendLayout();
            this.groupBoxBlocks.SuspendLayout();
            this.groupBoxXgap.SuspendLayout();
            this.groupBoxGapGap.SuspendLayout();
            this.SuspendLayout();
            // 
            // groupBoxScript
            // 
            this.groupBoxScript.Controls.Add(this.labelScriptLocation);
            this.groupBoxScript.Controls.Add(this.textBoxScriptLocation);
            this.groupBoxScript.Controls.Add(this.buttonBrowseScriptLocation);
            this.groupBoxScript.Controls.Add(this.labelScriptName);
            this.groupBoxScript.Controls.Add(this.textBoxScriptName);
            this.groupBoxScript.Controls.Add(this.labelNce1Control);
            this.groupBoxScript.Controls.Add(this.textBoxNce1Control);
            this.groupBoxScript.Controls.Add(this.buttonBrowseNce1Control);
            this.groupBoxScript.Controls.Add(this.labelNce1Ip);
            this.groupBoxScript.Controls.Add(this.textBoxNce1Ip);
            this.groupBoxScript.Controls.Add(this.labelNce1DynamicIo);
            this.groupBoxScript.Controls.Add(this.textBoxNce1DynamicIo);
            this.groupBoxScript.Controls.Add(this.buttonBrowseNce1DynamicIo);
            this.groupBoxScript.Controls.Add(this.labelModel);
            this.groupBoxScript.Controls.Add(this.textBoxModel);
            this.groupBoxScript.Controls.Add(this.buttonBrowseModel);
            this.groupBoxScript.Controls.Add(this.buttonAddNce);
            this.groupBoxScript.Controls.Add(this.buttonAddModel);
            this.groupBoxScript.Controls.Add(this.buttonAddProgram);
            this.groupBoxScript.Controls.Add(this.flowLayoutPanelRows);
            this.groupBoxScript.Controls.Add(this.checkBoxUseDynamicIo);
            this.groupBoxScript.Controls.Add(this.checkBoxDemo);
            this.groupBoxScript.Controls.Add(this.checkBoxStartComms);
            this.groupBoxScript.Controls.Add(this.checkBoxStartATComms);
            this.groupBoxScript.Controls.Add(this.checkBoxRunControlsMin);
            this.groupBoxScript.Controls.Add(this.checkBoxRunModelsMin);
            this.groupBoxScript.Controls.Add(this.checkBoxStartControls);
            this.groupBoxScript.Controls.Add(this.checkBoxPause);
            this.groupBoxScript.Controls.Add(this.checkBoxSpecifyIp);
            this.groupBoxScript.Controls.Add(this.buttonBuildBat);
            this.groupBoxScript.Controls.Add(this.buttonBuildPs1);
            this.groupBoxScript.Controls.Add(this.buttonAnalyze);
            this.groupBoxScript.Location = new System.Drawing.Point(12, 12);
            this.groupBoxScript.Name = "groupBoxScript";
            this.groupBoxScript.Size = new System.Drawing.Size(600, 590);
            this.groupBoxScript.TabIndex = 0;
            this.groupBoxScript.Text = "Launch script";
            // 
            // labelScriptLocation
            // 
            this.labelScriptLocation.AutoSize = true;
            this.labelScriptLocation.Location = new System.Drawing.Point(10, 25);
            this.labelScriptLocation.Name = "labelScriptLocation";
            this.labelScriptLocation.TabIndex = 0;
            this.labelScriptLocation.Text = "Script location";
            // 
            // textBoxScriptLocation
            // 
            this.textBoxScriptLocation.Location = new System.Drawing.Point(120, 22);
            this.textBoxScriptLocation.Name = "textBoxScriptLocation";
            this.textBoxScriptLocation.Size = new System.Drawing.Size(395, 20);
            this.textBoxScriptLocation.TabIndex = 1;
            // 
            // buttonBrowseScriptLocation
            // 
            this.buttonBrowseScriptLocation.Location = new System.Drawing.Point(520, 21);
            this.buttonBrowseScriptLocation.Name = "buttonBrowseScriptLocation";
            this.buttonBrowseScriptLocation.Size = new System.Drawing.Size(70, 23);
            this.buttonBrowseScriptLocation.TabIndex = 2;
            this.buttonBrowseScriptLocation.Text = "Browse";
            this.buttonBrowseScriptLocation.Click += new System.EventHandler(this.buttonBrowseScriptLocation_Click);
            // 
            // labelScriptName
            // 
            this.labelScriptName.AutoSize = true;
            this.labelScriptName.Location = new System.Drawing.Point(10, 52);
            this.labelScriptName.Name = "labelScriptName";
            this.labelScriptName.TabIndex = 3;
            this.labelScriptName.Text = "Script name";
            // 
            // textBoxScriptName
            // 
            this.textBoxScriptName.Location = new System.Drawing.Point(120, 49);
            this.textBoxScriptName.Name = "textBoxScriptName";
            this.textBoxScriptName.Size = new System.Drawing.Size(395, 20);
            this.textBoxScriptName.TabIndex = 4;
            // 
            // labelNce1Control
            // 
            this.labelNce1Control.AutoSize = true;
            this.labelNce1Control.Location = new System.Drawing.Point(10, 79);
            this.labelNce1Control.Name = "labelNce1Control";
            this.labelNce1Control.TabIndex = 5;
            this.labelNce1Control.Text = "NCE 1 control";
            // 
            // textBoxNce1Control
            // 
            this.textBoxNce1Control.Location = new System.Drawing.Point(120, 76);
            this.textBoxNce1Control.Name = "textBoxNce1Control";
            this.textBoxNce1Control.Size = new System.Drawing.Size(395, 20);
            this.textBoxNce1Control.TabIndex = 6;
            // 
            // buttonBrowseNce1Control
            // 
            this.buttonBrowseNce1Control.Location = new System.Drawing.Point(520, 75);
            this.buttonBrowseNce1Control.Name = "buttonBrowseNce1Control";
            this.buttonBrowseNce1Control.Size = new System.Drawing.Size(70, 23);
            this.buttonBrowseNce1Control.TabIndex = 7;
            this.buttonBrowseNce1Control.Text = "Browse";
            this.buttonBrowseNce1Control.Click += new System.EventHandler(this.buttonBrowseNce1Control_Click);
            // 
            // labelNce1Ip
            // 
            this.labelNce1Ip.AutoSize = true;
            this.labelNce1Ip.Location = new System.Drawing.Point(10, 106);
            this.labelNce1Ip.Name = "labelNce1Ip";
            this.labelNce1Ip.TabIndex = 8;
            this.labelNce1Ip.Text = "NCE 1 IP";
            // 
            // textBoxNce1Ip
            // 
            this.textBoxNce1Ip.Location = new System.Drawing.Point(120, 103);
            this.textBoxNce1Ip.Name = "textBoxNce1Ip";
            this.textBoxNce1Ip.Size = new System.Drawing.Size(395, 20);
            this.textBoxNce1Ip.TabIndex = 9;
            // 
            // labelNce1DynamicIo
            // 
            this.labelNce1DynamicIo.AutoSize = true;
            this.labelNce1DynamicIo.Location = new System.Drawing.Point(10, 133);
            this.labelNce1DynamicIo.Name = "labelNce1DynamicIo";
            this.labelNce1DynamicIo.TabIndex = 10;
            this.labelNce1DynamicIo.Text = "NCE 1 dynamic IO";
            // 
            // textBoxNce1DynamicIo
            // 
            this.textBoxNce1DynamicIo.Location = new System.Drawing.Point(120, 130);
            this.textBoxNce1DynamicIo.Name = "textBoxNce1DynamicIo";
            this.textBoxNce1DynamicIo.Size = new System.Drawing.Size(395, 20);
            this.textBoxNce1DynamicIo.TabIndex = 11;
            // 
            // buttonBrowseNce1DynamicIo
            // 
            this.buttonBrowseNce1DynamicIo.Location = new System.Drawing.Point(520, 129);
            this.buttonBrowseNce1DynamicIo.Name = "buttonBrowseNce1DynamicIo";
            this.buttonBrowseNce1DynamicIo.Size = new System.Drawing.Size(70, 23);
            this.buttonBrowseNce1DynamicIo.TabIndex = 12;
            this.buttonBrowseNce1DynamicIo.Text = "Browse";
            this.buttonBrowseNce1DynamicIo.Click += new System.EventHandler(this.buttonBrowseNce1DynamicIo_Click);
            // 
            // labelModel
            // 
            this.labelModel.AutoSize = true;
            this.labelModel.Location = new System.Drawing.Point(10, 160);
            this.labelModel.Name = "labelModel";
            this.labelModel.TabIndex = 13;
            this.labelModel.Text = "Model";
            // 
            // textBoxModel
            // 
            this.textBoxModel.Location = new System.Drawing.Point(120, 157);
            this.textBoxModel.Name = "textBoxModel";
            this.textBoxModel.Size = new System.Drawing.Size(395, 20);
            this.textBoxModel.TabIndex = 14;
            // 
            // buttonBrowseModel
            // 
            this.buttonBrowseModel.Location = new System.Drawing.Point(520, 156);
            this.buttonBrowseModel.Name = "buttonBrowseModel";
            this.buttonBrowseModel.Size = new System.Drawing.Size(70, 23);
            this.buttonBrowseModel.TabIndex = 15;
            this.buttonBrowseModel.Text = "Browse";
            this.buttonBrowseModel.Click += new System.EventHandler(this.buttonBrowseModel_Click);
            // 
            // buttonAddNce
            // 
            this.buttonAddNce.Location = new System.Drawing.Point(10, 184);
            this.buttonAddNce.Name = "buttonAddNce";
            this.buttonAddNce.Size = new System.Drawing.Size(100, 23);
            this.buttonAddNce.TabIndex = 16;
            this.buttonAddNce.Text = "Add NCE";
            this.buttonAddNce.Click += new System.EventHandler(this.buttonAddNce_Click);
            // 
            // buttonAddModel
            // 
            this.buttonAddModel.Location = new System.Drawing.Point(115, 184);
            this.buttonAddModel.Name = "buttonAddModel";
            this.buttonAddModel.Size = new System.Drawing.Size(100, 23);
            this.buttonAddModel.TabIndex = 17;
            this.buttonAddModel.Text = "Add model";
            this.buttonAddModel.Click += new System.EventHandler(this.buttonAddModel_Click);
            // 
            // buttonAddProgram
            // 
            this.buttonAddProgram.Location = new System.Drawing.Point(220, 184);
            this.buttonAddProgram.Name = "buttonAddProgram";
            this.buttonAddProgram.Size = new System.Drawing.Size(100, 23);
            this.buttonAddProgram.TabIndex = 18;
            this.buttonAddProgram.Text = "Add program";
            this.buttonAddProgram.Click += new System.EventHandler(this.buttonAddProgram_Click);
            // 
            // flowLayoutPanelRows
            // 
            this.flowLayoutPanelRows.Location = new System.Drawing.Point(10, 213);
            this.flowLayoutPanelRows.Name = "flowLayoutPanelRows";
            this.flowLayoutPanelRows.Size = new System.Drawing.Size(580, 250);
            this.flowLayoutPanelRows.TabIndex = 19;
            this.flowLayoutPanelRows.AutoScroll = true;
            this.flowLayoutPanelRows.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.flowLayoutPanelRows.FlowDirection = System.Windows.Forms.FlowDirection.TopDown;
            this.flowLayoutPanelRows.WrapContents = false;
            // 
            // checkBoxUseDynamicIo
            // 
            this.checkBoxUseDynamicIo.AutoSize = true;
            this.checkBoxUseDynamicIo.Location = new System.Drawing.Point(10, 472);
            this.checkBoxUseDynamicIo.Name = "checkBoxUseDynamicIo";
            this.checkBoxUseDynamicIo.TabIndex = 20;
            this.checkBoxUseDynamicIo.Text = "Use dynamic IO";
            // 
            // checkBoxDemo
            // 
            this.checkBoxDemo.AutoSize = true;
            this.checkBoxDemo.Location = new System.Drawing.Point(200, 472);
            this.checkBoxDemo.Name = "checkBoxDemo";
            this.checkBoxDemo.TabIndex = 21;
            this.checkBoxDemo.Text = "Demo";
            // 
            // checkBoxStartComms
            // 
            this.checkBoxStartComms.AutoSize = true;
            this.checkBoxStartComms.Location = new System.Drawing.Point(390, 472);
            this.checkBoxStartComms.Name = "checkBoxStartComms";
            this.checkBoxStartComms.TabIndex = 22;
            this.checkBoxStartComms.Text = "Start comms";
            // 
            // checkBoxStartATComms
            // 
            this.checkBoxStartATComms.AutoSize = true;
            this.checkBoxStartATComms.Location = new System.Drawing.Point(10, 495);
            this.checkBoxStartATComms.Name = "checkBoxStartATComms";
            this.checkBoxStartATComms.TabIndex = 23;
            this.checkBoxStartATComms.Text = "Start AT comms";
            // 
            // checkBoxRunControlsMin
            // 
            this.checkBoxRunControlsMin.AutoSize = true;
            this.checkBoxRunControlsMin.Location = new System.Drawing.Point(200, 495);
            this.checkBoxRunControlsMin.Name = "checkBoxRunControlsMin";
            this.checkBoxRunControlsMin.TabIndex = 24;
            this.checkBoxRunControlsMin.Text = "Run controls minimised";
            // 
            // checkBoxRunModelsMin
            // 
            this.checkBoxRunModelsMin.AutoSize = true;
            this.checkBoxRunModelsMin.Location = new System.Drawing.Point(390, 495);
            this.checkBoxRunModelsMin.Name = "checkBoxRunModelsMin";
            this.checkBoxRunModelsMin.TabIndex = 25;
            this.checkBoxRunModelsMin.Text = "Run models minimised";
            // 
            // checkBoxStartControls
            // 
            this.checkBoxStartControls.AutoSize = true;
            this.checkBoxStartControls.Location = new System.Drawing.Point(10, 518);
            this.checkBoxStartControls.Name = "checkBoxStartControls";
            this.checkBoxStartControls.TabIndex = 26;
            this.checkBoxStartControls.Text = "Start controls";
            // 
            // checkBoxPause
            // 
            this.checkBoxPause.AutoSize = true;
            this.checkBoxPause.Location = new System.Drawing.Point(200, 518);
            this.checkBoxPause.Name = "checkBoxPause";
            this.checkBoxPause.TabIndex = 27;
            this.checkBoxPause.Text = "Pause";
            // 
            // checkBoxSpecifyIp
            // 
            this.checkBoxSpecifyIp.AutoSize = true;
            this.checkBoxSpecifyIp.Location = new System.Drawing.Point(390, 518);
            this.checkBoxSpecifyIp.Name = "checkBoxSpecifyIp";
            this.checkBoxSpecifyIp.TabIndex = 28;
            this.checkBoxSpecifyIp.Text = "Specify IP";
            // 
            // buttonBuildBat
            // 
            this.buttonBuildBat.Location = new System.Drawing.Point(10, 550);
            this.buttonBuildBat.Name = "buttonBuildBat";
            this.buttonBuildBat.Size = new System.Drawing.Size(120, 23);
            this.buttonBuildBat.TabIndex = 29;
            this.buttonBuildBat.Text = "Build .bat";
            this.buttonBuildBat.Click += new System.EventHandler(this.buttonBuildBat_Click);
            // 
            // buttonBuildPs1
            // 
            this.buttonBuildPs1.Location = new System.Drawing.Point(135, 550);
            this.buttonBuildPs1.Name = "buttonBuildPs1";
            this.buttonBuildPs1.Size = new System.Drawing.Size(120, 23);
            this.buttonBuildPs1.TabIndex = 30;
            this.buttonBuildPs1.Text = "Build .ps1";
            this.buttonBuildPs1.Click += new System.EventHandler(this.buttonBuildPs1_Click);
            // 
            // buttonAnalyze
            // 
            this.buttonAnalyze.Location = new System.Drawing.Point(260, 550);
            this.buttonAnalyze.Name = "buttonAnalyze";
            this.buttonAnalyze.Size = new System.Drawing.Size(150, 23);
            this.buttonAnalyze.TabIndex = 31;
            this.buttonAnalyze.Text = "Analyze Dynamic IO";
            this.buttonAnalyze.Click += new System.EventHandler(this.buttonAnalyze_Click);
            // 
            // groupBoxBlocks
            // 
            this.groupBoxBlocks.Controls.Add(this.labelBlockSource);
            this.groupBoxBlocks.Controls.Add(this.textBoxBlockSource);
            this.groupBoxBlocks.Controls.Add(this.buttonBrowseBlockSource);
            this.groupBoxBlocks.Controls.Add(this.labelTabs);
            this.groupBoxBlocks.Controls.Add(this.textBoxTabs);
            this.groupBoxBlocks.Controls.Add(this.buttonBrowseTabs);
            this.groupBoxBlocks.Controls.Add(this.checkBoxDescription);
            this.groupBoxBlocks.Controls.Add(this.checkBoxUnits);
            this.groupBoxBlocks.Controls.Add(this.checkBoxGroup);
            this.groupBoxBlocks.Controls.Add(this.checkBoxUsage);
            this.groupBoxBlocks.Controls.Add(this.labelEarlierWorkbook);
            this.groupBoxBlocks.Controls.Add(this.textBoxEarlierWorkbook);
            this.groupBoxBlocks.Controls.Add(this.buttonBrowseEarlierWorkbook);
            this.groupBoxBlocks.Controls.Add(this.labelNewWorkbook);
            this.groupBoxBlocks.Controls.Add(this.textBoxNewWorkbook);
            this.groupBoxBlocks.Controls.Add(this.buttonBrowseNewWorkbook);
            this.groupBoxBlocks.Controls.Add(this.labelMustMatch);
            this.groupBoxBlocks.Controls.Add(this.checkBoxMatchDescription);
            this.groupBoxBlocks.Controls.Add(this.checkBoxMatchBlockName);
            this.groupBoxBlocks.Controls.Add(this.checkBoxMatchCategory);
            this.groupBoxBlocks.Controls.Add(this.buttonDynamicIo);
            this.groupBoxBlocks.Controls.Add(this.checkBoxUsageInColumn1);
            this.groupBoxBlocks.Controls.Add(this.buttonTabFiles);
            this.groupBoxBlocks.Location = new System.Drawing.Point(624, 12);
            this.groupBoxBlocks.Name = "groupBoxBlocks";
            this.groupBoxBlocks.Size = new System.Drawing.Size(364, 280);
            this.groupBoxBlocks.TabIndex = 1;
            this.groupBoxBlocks.Text = "Block descriptions";
            // 
            // labelBlockSource
            // 
            this.labelBlockSource.AutoSize = true;
            this.labelBlockSource.Location = new System.Drawing.Point(10, 25);
            this.labelBlockSource.Name = "labelBlockSource";
            this.labelBlockSource.TabIndex = 0;
            this.labelBlockSource.Text = "Block source";
            // 
            // textBoxBlockSource
            // 
            this.textBoxBlockSource.Location = new System.Drawing.Point(105, 22);
            this.textBoxBlockSource.Name = "textBoxBlockSource";
            this.textBoxBlockSource.Size = new System.Drawing.Size(180, 20);
            this.textBoxBlockSource.TabIndex = 1;
            // 
            // buttonBrowseBlockSource
            // 
            this.buttonBrowseBlockSource.Location = new System.Drawing.Point(290, 21);
            this.buttonBrowseBlockSource.Name = "buttonBrowseBlockSource";
            this.buttonBrowseBlockSource.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseBlockSource.TabIndex = 2;
            this.buttonBrowseBlockSource.Text = "Browse";
            this.buttonBrowseBlockSource.Click += new System.EventHandler(this.buttonBrowseBlockSource_Click);
            // 
            // labelTabs
            // 
            this.labelTabs.AutoSize = true;
            this.labelTabs.Location = new System.Drawing.Point(10, 52);
            this.labelTabs.Name = "labelTabs";
            this.labelTabs.TabIndex = 3;
            this.labelTabs.Text = "Tabs folder";
            // 
            // textBoxTabs
            // 
            this.textBoxTabs.Location = new System.Drawing.Point(105, 49);
            this.textBoxTabs.Name = "textBoxTabs";
            this.textBoxTabs.Size = new System.Drawing.Size(180, 20);
            this.textBoxTabs.TabIndex = 4;
            // 
            // buttonBrowseTabs
            // 
            this.buttonBrowseTabs.Location = new System.Drawing.Point(290, 48);
            this.buttonBrowseTabs.Name = "buttonBrowseTabs";
            this.buttonBrowseTabs.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseTabs.TabIndex = 5;
            this.buttonBrowseTabs.Text = "Browse";
            this.buttonBrowseTabs.Click += new System.EventHandler(this.buttonBrowseTabs_Click);
            // 
            // checkBoxDescription
            // 
            this.checkBoxDescription.AutoSize = true;
            this.checkBoxDescription.Location = new System.Drawing.Point(10, 78);
            this.checkBoxDescription.Name = "checkBoxDescription";
            this.checkBoxDescription.TabIndex = 6;
            this.checkBoxDescription.Text = "Description";
            // 
            // checkBoxUnits
            // 
            this.checkBoxUnits.AutoSize = true;
            this.checkBoxUnits.Location = new System.Drawing.Point(95, 78);
            this.checkBoxUnits.Name = "checkBoxUnits";
            this.checkBoxUnits.TabIndex = 7;
            this.checkBoxUnits.Text = "Units";
            // 
            // checkBoxGroup
            // 
            this.checkBoxGroup.AutoSize = true;
            this.checkBoxGroup.Location = new System.Drawing.Point(180, 78);
            this.checkBoxGroup.Name = "checkBoxGroup";
            this.checkBoxGroup.TabIndex = 8;
            this.checkBoxGroup.Text = "Group";
            // 
            // checkBoxUsage
            // 
            this.checkBoxUsage.AutoSize = true;
            this.checkBoxUsage.Location = new System.Drawing.Point(265, 78);
            this.checkBoxUsage.Name = "checkBoxUsage";
            this.checkBoxUsage.TabIndex = 9;
            this.checkBoxUsage.Text = "Usage";
            // 
            // labelEarlierWorkbook
            // 
            this.labelEarlierWorkbook.AutoSize = true;
            this.labelEarlierWorkbook.Location = new System.Drawing.Point(10, 106);
            this.labelEarlierWorkbook.Name = "labelEarlierWorkbook";
            this.labelEarlierWorkbook.TabIndex = 10;
            this.labelEarlierWorkbook.Text = "Earlier workbook";
            // 
            // textBoxEarlierWorkbook
            // 
            this.textBoxEarlierWorkbook.Location = new System.Drawing.Point(105, 103);
            this.textBoxEarlierWorkbook.Name = "textBoxEarlierWorkbook";
            this.textBoxEarlierWorkbook.Size = new System.Drawing.Size(180, 20);
            this.textBoxEarlierWorkbook.TabIndex = 11;
            // 
            // buttonBrowseEarlierWorkbook
            // 
            this.buttonBrowseEarlierWorkbook.Location = new System.Drawing.Point(290, 102);
            this.buttonBrowseEarlierWorkbook.Name = "buttonBrowseEarlierWorkbook";
            this.buttonBrowseEarlierWorkbook.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseEarlierWorkbook.TabIndex = 12;
            this.buttonBrowseEarlierWorkbook.Text = "Browse";
            this.buttonBrowseEarlierWorkbook.Click += new System.EventHandler(this.buttonBrowseEarlierWorkbook_Click);
            // 
            // labelNewWorkbook
            // 
            this.labelNewWorkbook.AutoSize = true;
            this.labelNewWorkbook.Location = new System.Drawing.Point(10, 133);
            this.labelNewWorkbook.Name = "labelNewWorkbook";
            this.labelNewWorkbook.TabIndex = 13;
            this.labelNewWorkbook.Text = "New workbook";
            // 
            // textBoxNewWorkbook
            // 
            this.textBoxNewWorkbook.Location = new System.Drawing.Point(105, 130);
            this.textBoxNewWorkbook.Name = "textBoxNewWorkbook";
            this.textBoxNewWorkbook.Size = new System.Drawing.Size(180, 20);
            this.textBoxNewWorkbook.TabIndex = 14;
            // 
            // buttonBrowseNewWorkbook
            // 
            this.buttonBrowseNewWorkbook.Location = new System.Drawing.Point(290, 129);
            this.buttonBrowseNewWorkbook.Name = "buttonBrowseNewWorkbook";
            this.buttonBrowseNewWorkbook.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseNewWorkbook.TabIndex = 15;
            this.buttonBrowseNewWorkbook.Text = "Browse";
            this.buttonBrowseNewWorkbook.Click += new System.EventHandler(this.buttonBrowseNewWorkbook_Click);
            // 
            // labelMustMatch
            // 
            this.labelMustMatch.AutoSize = true;
            this.labelMustMatch.Location = new System.Drawing.Point(10, 159);
            this.labelMustMatch.Name = "labelMustMatch";
            this.labelMustMatch.TabIndex = 16;
            this.labelMustMatch.Text = "Must match";
            // 
            // checkBoxMatchDescription
            // 
            this.checkBoxMatchDescription.AutoSize = true;
            this.checkBoxMatchDescription.Location = new System.Drawing.Point(105, 158);
            this.checkBoxMatchDescription.Name = "checkBoxMatchDescription";
            this.checkBoxMatchDescription.TabIndex = 17;
            this.checkBoxMatchDescription.Text = "Description";
            // 
            // checkBoxMatchBlockName
            // 
            this.checkBoxMatchBlockName.AutoSize = true;
            this.checkBoxMatchBlockName.Location = new System.Drawing.Point(190, 158);
            this.checkBoxMatchBlockName.Name = "checkBoxMatchBlockName";
            this.checkBoxMatchBlockName.TabIndex = 18;
            this.checkBoxMatchBlockName.Text = "Block name";
            // 
            // checkBoxMatchCategory
            // 
            this.checkBoxMatchCategory.AutoSize = true;
            this.checkBoxMatchCategory.Location = new System.Drawing.Point(275, 158);
            this.checkBoxMatchCategory.Name = "checkBoxMatchCategory";
            this.checkBoxMatchCategory.TabIndex = 19;
            this.checkBoxMatchCategory.Text = "Category";
            // 
            // buttonDynamicIo
            // 
            this.buttonDynamicIo.Location = new System.Drawing.Point(10, 184);
            this.buttonDynamicIo.Name = "buttonDynamicIo";
            this.buttonDynamicIo.Size = new System.Drawing.Size(200, 23);
            this.buttonDynamicIo.TabIndex = 20;
            this.buttonDynamicIo.Text = "Build Dynamic IO Workbook";
            this.buttonDynamicIo.Click += new System.EventHandler(this.buttonDynamicIo_Click);
            // 
            // checkBoxUsageInColumn1
            // 
            this.checkBoxUsageInColumn1.AutoSize = true;
            this.checkBoxUsageInColumn1.Location = new System.Drawing.Point(10, 218);
            this.checkBoxUsageInColumn1.Name = "checkBoxUsageInColumn1";
            this.checkBoxUsageInColumn1.TabIndex = 21;
            this.checkBoxUsageInColumn1.Text = "Write usage in column 1";
            // 
            // buttonTabFiles
            // 
            this.buttonTabFiles.Location = new System.Drawing.Point(10, 243);
            this.buttonTabFiles.Name = "buttonTabFiles";
            this.buttonTabFiles.Size = new System.Drawing.Size(200, 23);
            this.buttonTabFiles.TabIndex = 22;
            this.buttonTabFiles.Text = "Write Tab Files";
            this.buttonTabFiles.Click += new System.EventHandler(this.buttonTabFiles_Click);
            // 
            // groupBoxXgap
            // 
            this.groupBoxXgap.Controls.Add(this.labelXgapTabs);
            this.groupBoxXgap.Controls.Add(this.textBoxXgapTabs);
            this.groupBoxXgap.Controls.Add(this.buttonBrowseXgapTabs);
            this.groupBoxXgap.Controls.Add(this.labelXref);
            this.groupBoxXgap.Controls.Add(this.textBoxXref);
            this.groupBoxXgap.Controls.Add(this.buttonBrowseXref);
            this.groupBoxXgap.Controls.Add(this.buttonXgap);
            this.groupBoxXgap.Location = new System.Drawing.Point(624, 298);
            this.groupBoxXgap.Name = "groupBoxXgap";
            this.groupBoxXgap.Size = new System.Drawing.Size(364, 148);
            this.groupBoxXgap.TabIndex = 2;
            this.groupBoxXgap.Text = "XGAP build";
            // 
            // labelXgapTabs
            // 
            this.labelXgapTabs.AutoSize = true;
            this.labelXgapTabs.Location = new System.Drawing.Point(10, 25);
            this.labelXgapTabs.Name = "labelXgapTabs";
            this.labelXgapTabs.TabIndex = 0;
            this.labelXgapTabs.Text = "Tabs folders";
            // 
            // textBoxXgapTabs
            // 
            this.textBoxXgapTabs.Location = new System.Drawing.Point(105, 22);
            this.textBoxXgapTabs.Name = "textBoxXgapTabs";
            this.textBoxXgapTabs.Size = new System.Drawing.Size(180, 60);
            this.textBoxXgapTabs.TabIndex = 1;
            this.textBoxXgapTabs.Multiline = true;
            this.textBoxXgapTabs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            // 
            // buttonBrowseXgapTabs
            // 
            this.buttonBrowseXgapTabs.Location = new System.Drawing.Point(290, 21);
            this.buttonBrowseXgapTabs.Name = "buttonBrowseXgapTabs";
            this.buttonBrowseXgapTabs.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseXgapTabs.TabIndex = 2;
            this.buttonBrowseXgapTabs.Text = "Browse";
            this.buttonBrowseXgapTabs.Click += new System.EventHandler(this.buttonBrowseXgapTabs_Click);
            // 
            // labelXref
            // 
            this.labelXref.AutoSize = true;
            this.labelXref.Location = new System.Drawing.Point(10, 91);
            this.labelXref.Name = "labelXref";
            this.labelXref.TabIndex = 3;
            this.labelXref.Text = "XREF workbook";
            // 
            // textBoxXref
            // 
            this.textBoxXref.Location = new System.Drawing.Point(105, 88);
            this.textBoxXref.Name = "textBoxXref";
            this.textBoxXref.Size = new System.Drawing.Size(180, 20);
            this.textBoxXref.TabIndex = 4;
            // 
            // buttonBrowseXref
            // 
            this.buttonBrowseXref.Location = new System.Drawing.Point(290, 87);
            this.buttonBrowseXref.Name = "buttonBrowseXref";
            this.buttonBrowseXref.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseXref.TabIndex = 5;
            this.buttonBrowseXref.Text = "Browse";
            this.buttonBrowseXref.Click += new System.EventHandler(this.buttonBrowseXref_Click);
            // 
            // buttonXgap
            // 
            this.buttonXgap.Location = new System.Drawing.Point(10, 115);
            this.buttonXgap.Name = "buttonXgap";
            this.buttonXgap.Size = new System.Drawing.Size(200, 23);
            this.buttonXgap.TabIndex = 6;
            this.buttonXgap.Text = "Build XGAP";
            this.buttonXgap.Click += new System.EventHandler(this.buttonXgap_Click);
            // 
            // groupBoxGapGap
            // 
            this.groupBoxGapGap.Controls.Add(this.labelProjects);
            this.groupBoxGapGap.Controls.Add(this.textBoxProjects);
            this.groupBoxGapGap.Controls.Add(this.buttonBrowseProjects);
            this.groupBoxGapGap.Controls.Add(this.checkBoxNoDefault);
            this.groupBoxGapGap.Controls.Add(this.checkBoxNoModel);
            this.groupBoxGapGap.Controls.Add(this.checkBoxGap3);
            this.groupBoxGapGap.Controls.Add(this.checkBoxExternalModel);
            this.groupBoxGapGap.Controls.Add(this.buttonGapGap);
            this.groupBoxGapGap.Controls.Add(this.labelDatabase);
            this.groupBoxGapGap.Controls.Add(this.textBoxDatabase);
            this.groupBoxGapGap.Controls.Add(this.buttonBrowseDatabase);
            this.groupBoxGapGap.Controls.Add(this.buttonSaveDatabase);
            this.groupBoxGapGap.Location = new System.Drawing.Point(624, 452);
            this.groupBoxGapGap.Name = "groupBoxGapGap";
            this.groupBoxGapGap.Size = new System.Drawing.Size(364, 210);
            this.groupBoxGapGap.TabIndex = 3;
            this.groupBoxGapGap.Text = "GAP to GAP";
            // 
            // labelProjects
            // 
            this.labelProjects.AutoSize = true;
            this.labelProjects.Location = new System.Drawing.Point(10, 25);
            this.labelProjects.Name = "labelProjects";
            this.labelProjects.TabIndex = 0;
            this.labelProjects.Text = "Projects";
            // 
            // textBoxProjects
            // 
            this.textBoxProjects.Location = new System.Drawing.Point(105, 22);
            this.textBoxProjects.Name = "textBoxProjects";
            this.textBoxProjects.Size = new System.Drawing.Size(180, 60);
            this.textBoxProjects.TabIndex = 1;
            this.textBoxProjects.Multiline = true;
            this.textBoxProjects.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            // 
            // buttonBrowseProjects
            // 
            this.buttonBrowseProjects.Location = new System.Drawing.Point(290, 21);
            this.buttonBrowseProjects.Name = "buttonBrowseProjects";
            this.buttonBrowseProjects.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseProjects.TabIndex = 2;
            this.buttonBrowseProjects.Text = "Browse";
            this.buttonBrowseProjects.Click += new System.EventHandler(this.buttonBrowseProjects_Click);
            // 
            // checkBoxNoDefault
            // 
            this.checkBoxNoDefault.AutoSize = true;
            this.checkBoxNoDefault.Location = new System.Drawing.Point(10, 89);
            this.checkBoxNoDefault.Name = "checkBoxNoDefault";
            this.checkBoxNoDefault.TabIndex = 3;
            this.checkBoxNoDefault.Text = "No default";
            // 
            // checkBoxNoModel
            // 
            this.checkBoxNoModel.AutoSize = true;
            this.checkBoxNoModel.Location = new System.Drawing.Point(95, 89);
            this.checkBoxNoModel.Name = "checkBoxNoModel";
            this.checkBoxNoModel.TabIndex = 4;
            this.checkBoxNoModel.Text = "No model";
            // 
            // checkBoxGap3
            // 
            this.checkBoxGap3.AutoSize = true;
            this.checkBoxGap3.Location = new System.Drawing.Point(175, 89);
            this.checkBoxGap3.Name = "checkBoxGap3";
            this.checkBoxGap3.TabIndex = 5;
            this.checkBoxGap3.Text = "GAP3";
            // 
            // checkBoxExternalModel
            // 
            this.checkBoxExternalModel.AutoSize = true;
            this.checkBoxExternalModel.Location = new System.Drawing.Point(240, 89);
            this.checkBoxExternalModel.Name = "checkBoxExternalModel";
            this.checkBoxExternalModel.TabIndex = 6;
            this.checkBoxExternalModel.Text = "External model";
            // 
            // buttonGapGap
            // 
            this.buttonGapGap.Location = new System.Drawing.Point(10, 114);
            this.buttonGapGap.Name = "buttonGapGap";
            this.buttonGapGap.Size = new System.Drawing.Size(200, 23);
            this.buttonGapGap.TabIndex = 7;
            this.buttonGapGap.Text = "GAP to GAP";
            this.buttonGapGap.Click += new System.EventHandler(this.buttonGapGap_Click);
            // 
            // labelDatabase
            // 
            this.labelDatabase.AutoSize = true;
            this.labelDatabase.Location = new System.Drawing.Point(10, 149);
            this.labelDatabase.Name = "labelDatabase";
            this.labelDatabase.TabIndex = 8;
            this.labelDatabase.Text = "Database";
            // 
            // textBoxDatabase
            // 
            this.textBoxDatabase.Location = new System.Drawing.Point(105, 146);
            this.textBoxDatabase.Name = "textBoxDatabase";
            this.textBoxDatabase.Size = new System.Drawing.Size(180, 20);
            this.textBoxDatabase.TabIndex = 9;
            // 
            // buttonBrowseDatabase
            // 
            this.buttonBrowseDatabase.Location = new System.Drawing.Point(290, 145);
            this.buttonBrowseDatabase.Name = "buttonBrowseDatabase";
            this.buttonBrowseDatabase.Size = new System.Drawing.Size(64, 23);
            this.buttonBrowseDatabase.TabIndex = 10;
            this.buttonBrowseDatabase.Text = "Browse";
            this.buttonBrowseDatabase.Click += new System.EventHandler(this.buttonBrowseDatabase_Click);
            // 
            // buttonSaveDatabase
            // 
            this.buttonSaveDatabase.Location = new System.Drawing.Point(10, 173);
            this.buttonSaveDatabase.Name = "buttonSaveDatabase";
            this.buttonSaveDatabase.Size = new System.Drawing.Size(200, 23);
            this.buttonSaveDatabase.TabIndex = 11;
            this.buttonSaveDatabase.Text = "Save Project to Database";
            this.buttonSaveDatabase.Click += new System.EventHandler(this.buttonSaveDatabase_Click);
            // 
            // FormKeystone
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.AutoScroll = true;
            this.ClientSize = new System.Drawing.Size(1000, 674);
            this.Controls.Add(this.groupBoxScript);
            this.Controls.Add(this.groupBoxBlocks);
            this.Controls.Add(this.groupBoxXgap);
            this.Controls.Add(this.groupBoxGapGap);
            this.Name = "FormKeystone";
            this.Text = "Keystone";
            this.groupBoxScript.ResumeLayout(false);
            this.groupBoxScript.PerformLayout();
            this.groupBoxBlocks.ResumeLayout(false);
            this.groupBoxBlocks.PerformLayout();
            this.groupBoxXgap.ResumeLayout(false);
            this.groupBoxXgap.PerformLayout();
            this.groupBoxGapGap.ResumeLayout(false);
            this.groupBoxGapGap.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

        internal System.Windows.Forms.GroupBox groupBoxScript;
        internal System.Windows.Forms.Label labelScriptLocation;
        internal System.Windows.Forms.TextBox textBoxScriptLocation;
        internal System.Windows.Forms.Button buttonBrowseScriptLocation;
        internal System.Windows.Forms.Label labelScriptName;
        internal System.Windows.Forms.TextBox textBoxScriptName;
        internal System.Windows.Forms.Label labelNce1Control;
        internal System.Windows.Forms.TextBox textBoxNce1Control;
        internal System.Windows.Forms.Button buttonBrowseNce1Control;
        internal System.Windows.Forms.Label labelNce1Ip;
        internal System.Windows.Forms.TextBox textBoxNce1Ip;
        internal System.Windows.Forms.Label labelNce1DynamicIo;
        internal System.Windows.Forms.TextBox textBoxNce1DynamicIo;
        internal System.Windows.Forms.Button buttonBrowseNce1DynamicIo;
        internal System.Windows.Forms.Label labelModel;
        internal System.Windows.Forms.TextBox textBoxModel;
        internal System.Windows.Forms.Button buttonBrowseModel;
        internal System.Windows.Forms.Button buttonAddNce;
        internal System.Windows.Forms.Button buttonAddModel;
        internal System.Windows.Forms.Button buttonAddProgram;
        internal System.Windows.Forms.FlowLayoutPanel flowLayoutPanelRows;
        internal System.Windows.Forms.CheckBox checkBoxUseDynamicIo;
        internal System.Windows.Forms.CheckBox checkBoxDemo;
        internal System.Windows.Forms.CheckBox checkBoxStartComms;
        internal System.Windows.Forms.CheckBox checkBoxStartATComms;
        internal System.Windows.Forms.CheckBox checkBoxRunControlsMin;
        internal System.Windows.Forms.CheckBox checkBoxRunModelsMin;
        internal System.Windows.Forms.CheckBox checkBoxStartControls;
        internal System.Windows.Forms.CheckBox checkBoxPause;
        internal System.Windows.Forms.CheckBox checkBoxSpecifyIp;
        internal System.Windows.Forms.Button buttonBuildBat;
        internal System.Windows.Forms.Button buttonBuildPs1;
        internal System.Windows.Forms.Button buttonAnalyze;
        internal System.Windows.Forms.GroupBox groupBoxBlocks;
        internal System.Windows.Forms.Label labelBlockSource;
        internal System.Windows.Forms.TextBox textBoxBlockSource;
        internal System.Windows.Forms.Button buttonBrowseBlockSource;
        internal System.Windows.Forms.Label labelTabs;
        internal System.Windows.Forms.TextBox textBoxTabs;
        internal System.Windows.Forms.Button buttonBrowseTabs;
        internal System.Windows.Forms.CheckBox checkBoxDescription;
        internal System.Windows.Forms.CheckBox checkBoxUnits;
        internal System.Windows.Forms.CheckBox checkBoxGroup;
        internal System.Windows.Forms.CheckBox checkBoxUsage;
        internal System.Windows.Forms.Label labelEarlierWorkbook;
        internal System.Windows.Forms.TextBox textBoxEarlierWorkbook;
        internal System.Windows.Forms.Button buttonBrowseEarlierWorkbook;
        internal System.Windows.Forms.Label labelNewWorkbook;
        internal System.Windows.Forms.TextBox textBoxNewWorkbook;
        internal System.Windows.Forms.Button buttonBrowseNewWorkbook;
        internal System.Windows.Forms.Label labelMustMatch;
        internal System.Windows.Forms.CheckBox checkBoxMatchDescription;
        internal System.Windows.Forms.CheckBox checkBoxMatchBlockName;
        internal System.Windows.Forms.CheckBox checkBoxMatchCategory;
        internal System.Windows.Forms.Button buttonDynamicIo;
        internal System.Windows.Forms.CheckBox checkBoxUsageInColumn1;
        internal System.Windows.Forms.Button buttonTabFiles;
        internal System.Windows.Forms.GroupBox groupBoxXgap;
        internal System.Windows.Forms.Label labelXgapTabs;
        internal System.Windows.Forms.TextBox textBoxXgapTabs;
        internal System.Windows.Forms.Button buttonBrowseXgapTabs;
        internal System.Windows.Forms.Label labelXref;
        internal System.Windows.Forms.TextBox textBoxXref;
        internal System.Windows.Forms.Button buttonBrowseXref;
        internal System.Windows.Forms.Button buttonXgap;
        internal System.Windows.Forms.GroupBox groupBoxGapGap;
        internal System.Windows.Forms.Label labelProjects;
        internal System.Windows.Forms.TextBox textBoxProjects;
        internal System.Windows.Forms.Button buttonBrowseProjects;
        internal System.Windows.Forms.CheckBox checkBoxNoDefault;
        internal System.Windows.Forms.CheckBox checkBoxNoModel;
        internal System.Windows.Forms.CheckBox checkBoxGap3;
        internal System.Windows.Forms.CheckBox checkBoxExternalModel;
        internal System.Windows.Forms.Button buttonGapGap;
        internal System.Windows.Forms.Label labelDatabase;
        internal System.Windows.Forms.TextBox textBoxDatabase;
        internal System.Windows.Forms.Button buttonBrowseDatabase;
        internal System.Windows.Forms.Button buttonSaveDatabase;
    }
}
