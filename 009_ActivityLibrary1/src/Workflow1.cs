/*
 * Defines a sequential workflow whose single code step writes one fixed line to the console each
 * time the workflow runs.
 */
namespace ActivityLibrary1
{
    using System;
    using System.Workflow.Activities;
    using System.Workflow.ComponentModel;
    
    
    [System.Workflow.ComponentModel.Compiler.WorkflowMarkupSourceAttribute("C:\\WorkFlow\\WorkFlowXAMLSample\\ActivityLibrary1\\Workflow1.xoml", "25B9170F8D1648E7C72A8BBF4F3E5606" +
        "")]
    public class Workflow1 : SequentialWorkflowActivity
    {
        private CodeActivity code1;

        public Workflow1()
        {
            // This must run in the constructor so that code1 exists and is wired to its handler
            // before the runtime executes the workflow.
            InitializeComponent();
        }

        /// <summary>
        /// The runtime reaches code1 once per run of the workflow, and code1 raises this handler at
        /// that point.
        /// </summary>
        private void code1_ExecuteCode(object sender, EventArgs e) {
            Console.WriteLine("sss");
        }

        /// <summary>
        /// Adds code1 as the workflow's only child activity, so running the workflow runs exactly
        /// one step, which calls code1_ExecuteCode.
        /// </summary>
        private void InitializeComponent()
        {
            this.code1 = new CodeActivity();
            this.code1.Name = "code1";
            this.code1.ExecuteCode += new EventHandler(this.code1_ExecuteCode);
            this.Activities.Add(this.code1);
            this.DynamicUpdateCondition = null;
            this.Name = "Workflow1";
        }
    }
}
