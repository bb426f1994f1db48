/*
 * Wraps a Java exception type, derived from IllegalArgumentException, that is built from a task
 * and two task states. Its public constructor creates the Java exception object through the
 * constructor handle that the static constructor resolves once.
 */
using Caffeine.Jni;

namespace com.dormeto.scaleupgrader.exceptions {
    public class IllegalStateChangeException : java.lang.IllegalArgumentException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static IllegalStateChangeException() {
            clazz = JClass.ForName("com/dormeto/scaleupgrader/exceptions/IllegalStateChangeException");
            // In the descriptor, ITask$TASK_STATE names the nested TASK_STATE type, which the C#
            // constructor takes as ITask.TASK_STATE. The two states are passed in the same order.
            ctor0 = clazz.GetConstructor("(Lcom/dormeto/scaleupgrader/tasks/ITask;Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;)V");
        }

        public IllegalStateChangeException(ITask arg0, ITask.TASK_STATE arg1, ITask.TASK_STATE 
                arg2) : 
                base(ctor0, new object[] {arg0, arg1, arg2}) {
        }

        protected IllegalStateChangeException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public IllegalStateChangeException(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}
    }
}
