/*
 * Keeps one MyApplication instance, created with the class, and returns it from Application.
 */
namespace APICall.My {
    internal static class MyProject {
        private static readonly global::APICall.My.MyApplication m_Application = new global::APICall.My.MyApplication();

        internal static global::APICall.My.MyApplication Application {
            get {
                return m_Application;
            }
        }
    }
}
