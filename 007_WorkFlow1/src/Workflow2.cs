/*
 * Defines a sequential workflow with no child activities, plus a handler that prints a fixed
 * console line.
 */
using System;
using System.ComponentModel.Design;
using System.Workflow.Activities;
using System.Workflow.ComponentModel;
using System.Workflow.Runtime;


namespace WorkFlow1 {
    public class Workflow2 : SequentialWorkflowActivity {
        
        public Workflow2() {
        }
        
        /// <summary>
        /// Ignores both sender and event arguments, so every call prints the same text.
        /// </summary>
        private void xxx(object sender, EventArgs e) {
            Console.WriteLine("sss");
        }
    }
}
