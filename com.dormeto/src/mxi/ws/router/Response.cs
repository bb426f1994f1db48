using Caffeine.Jni;

namespace com.dormeto.mxi.ws.router {
    /// <summary>
    /// Wraps the Java Response type; its constructors run in the JVM through the IDs resolved
    /// below.
    /// </summary>
    public class Response : com.dormeto.mxi.ws.router.Record {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static Response() {
            clazz = JClass.ForName("com/dormeto/mxi/ws/router/Response");
            ctor0 = clazz.GetConstructor("()V");
            // The Response-typed signature selects the Java constructor that takes another
            // Response.
            ctor1 = clazz.GetConstructor("(Lcom/dormeto/mxi/ws/router/Response;)V");
        }

        public Response() : 
                base(ctor0, new object[] {}) {
        }

        /// <summary>
        /// Passes the source Response wrapper to the Java constructor that takes a Response.
        /// </summary>
        public Response(Response arg0) : 
                base(ctor1, new object[] {arg0}) {
        }

        protected Response(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public Response(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}
    }
}
