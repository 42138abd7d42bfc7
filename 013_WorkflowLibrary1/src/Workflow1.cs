/*
 * Defines a sequential workflow with one code step that prints a line to the console when run. The
 * constructor builds that step's activity tree.
 */
namespace WorkflowLibrary1 {
    using System;
    using System.Workflow.Activities;
    
    
    [System.Workflow.ComponentModel.Compiler.WorkflowMarkupSourceAttribute("C:\\WorkFlow\\WorkFlowXAMLSample\\WorkflowLibrary1\\Workflow1.xoml", "F4AF8950D06F3CF76B40FE9CF01F252E")]
    public sealed class Workflow1 : SequentialWorkflowActivity {
        private CodeActivity code1;
        
        private void code1_ExecuteCode(object sender, EventArgs e) {
            System.Console.WriteLine("hey");
        }
        
        public Workflow1() {
            InitializeComponent();
        }
        
        /// <summary>
        /// Routes code1's ExecuteCode event to code1_ExecuteCode, then adds code1 as the workflow's
        /// only child activity.
        /// </summary>
        private void InitializeComponent() {
            code1 = new CodeActivity();
            code1.Name = "code1";
            code1.ExecuteCode += new EventHandler(code1_ExecuteCode);
            Activities.Add(code1);
            DynamicUpdateCondition = null;
            Name = "Workflow1";
        }
    }
}
