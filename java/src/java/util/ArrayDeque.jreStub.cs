/*
 * Binds ArrayDeque to the JVM and forwards every deque, queue, stack and collection operation to
 * the Java object. The static constructor resolves all constructor and method handles once, by
 * name and JNI signature. Each instance method calls its handle on this wrapper and converts the
 * result. Booleans and ints are returned directly. References are wrapped in java.lang.Object,
 * ArrayDeque or IteratorJNIImpl. Arrays are unpacked from a JObjectArray. The elements live in the
 * Java object, and this class holds only static handles.
 */
using Caffeine.Jni;

namespace java.util
{
    public partial class ArrayDeque
    {
        /// <summary>
        /// Handles are numbered in lookup order. Overloads that share a name, such as the two
        /// remove and two toArray handles, are told apart by the signatures given in the static
        /// constructor.
        /// </summary>
        private static readonly JMethod remove_mid0, clone_mid1, clone_mid2, pop_mid3, push_mid4;
        private static readonly JMethod poll_mid5, peek_mid6, addFirst_mid7, addLast_mid8, descendingIterator_mid9;
        private static readonly JMethod element_mid10, getFirst_mid11, getLast_mid12;
        private static readonly JMethod offer_mid13, offerFirst_mid14, offerLast_mid15, peekFirst_mid16, peekLast_mid17, pollFirst_mid18, pollLast_mid19, removeFirst_mid20, removeFirstOccurrence_mid21, removeLast_mid22, removeLastOccurrence_mid23;
        private static readonly JMethod add_mid24, remove_mid25, clear_mid26, contains_mid27, isEmpty_mid28, size_mid29, toArray_mid30;
        private static readonly JMethod toArray_mid31, iterator_mid32;

        static ArrayDeque()
        {
            clazz = JClass.ForName("java/util/ArrayDeque");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(I)V");
            ctor2 = clazz.GetConstructor("(Ljava/util/Collection;)V");
            // This no-argument remove returns the removed element. The remove(Object) overload
            // bound later returns Z, a boolean.
            remove_mid0 = clazz.GetMethod("remove", "()Ljava/lang/Object;");
            // Two clone handles are resolved, one returning ArrayDeque and one returning Object.
            // The clone method calls the first.
            clone_mid1 = clazz.GetMethod("clone", "()Ljava/util/ArrayDeque;");
            clone_mid2 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            pop_mid3 = clazz.GetMethod("pop", "()Ljava/lang/Object;");
            push_mid4 = clazz.GetMethod("push", "(Ljava/lang/Object;)V");
            poll_mid5 = clazz.GetMethod("poll", "()Ljava/lang/Object;");
            peek_mid6 = clazz.GetMethod("peek", "()Ljava/lang/Object;");
            // addFirst and addLast return V, while offerFirst and offerLast return Z. Their
            // wrappers therefore return void and bool respectively.
            addFirst_mid7 = clazz.GetMethod("addFirst", "(Ljava/lang/Object;)V");
            addLast_mid8 = clazz.GetMethod("addLast", "(Ljava/lang/Object;)V");
            descendingIterator_mid9 = clazz.GetMethod("descendingIterator", "()Ljava/util/Iterator;");
            element_mid10 = clazz.GetMethod("element", "()Ljava/lang/Object;");
            getFirst_mid11 = clazz.GetMethod("getFirst", "()Ljava/lang/Object;");
            getLast_mid12 = clazz.GetMethod("getLast", "()Ljava/lang/Object;");
            offer_mid13 = clazz.GetMethod("offer", "(Ljava/lang/Object;)Z");
            offerFirst_mid14 = clazz.GetMethod("offerFirst", "(Ljava/lang/Object;)Z");
            offerLast_mid15 = clazz.GetMethod("offerLast", "(Ljava/lang/Object;)Z");
            peekFirst_mid16 = clazz.GetMethod("peekFirst", "()Ljava/lang/Object;");
            peekLast_mid17 = clazz.GetMethod("peekLast", "()Ljava/lang/Object;");
            pollFirst_mid18 = clazz.GetMethod("pollFirst", "()Ljava/lang/Object;");
            pollLast_mid19 = clazz.GetMethod("pollLast", "()Ljava/lang/Object;");
            removeFirst_mid20 = clazz.GetMethod("removeFirst", "()Ljava/lang/Object;");
            removeFirstOccurrence_mid21 = clazz.GetMethod("removeFirstOccurrence", "(Ljava/lang/Object;)Z");
            removeLast_mid22 = clazz.GetMethod("removeLast", "()Ljava/lang/Object;");
            removeLastOccurrence_mid23 = clazz.GetMethod("removeLastOccurrence", "(Ljava/lang/Object;)Z");
            add_mid24 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            remove_mid25 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            clear_mid26 = clazz.GetMethod("clear", "()V");
            contains_mid27 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid28 = clazz.GetMethod("isEmpty", "()Z");
            size_mid29 = clazz.GetMethod("size", "()I");
            // [Ljava/lang/Object; is the JNI form of Object[], both the parameter and the return
            // type of this toArray.
            toArray_mid30 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            toArray_mid31 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            iterator_mid32 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
        }
        public virtual java.lang.Object remove()
        {
            // The removed element is wrapped as a plain java.lang.Object, so callers get no
            // element type and must convert it themselves.
            var res = new java.lang.Object(remove_mid0.CallObject(this));
            return res;
        }

        public virtual ArrayDeque clone()
        {
            // The Java copy is wrapped through the JObject constructor rather than a constructing
            // overload, so no extra Java deque is created.
            var res = new ArrayDeque(clone_mid1.CallObject(this));
            return res;
        }

        public virtual java.lang.Object pop()
        {
            var res = new java.lang.Object(pop_mid3.CallObject(this));
            return res;
        }

        public virtual void push(java.lang.Object arg0)
        {
            // The element wrapper is passed as the single Java argument, and push returns nothing.
            push_mid4.CallVoid(this, arg0);
        }

        public virtual java.lang.Object poll()
        {
            var res = new java.lang.Object(poll_mid5.CallObject(this));
            return res;
        }

        public virtual java.lang.Object peek()
        {
            var res = new java.lang.Object(peek_mid6.CallObject(this));
            return res;
        }

        public virtual void addFirst(java.lang.Object arg0)
        {
            addFirst_mid7.CallVoid(this, arg0);
        }

        public virtual void addLast(java.lang.Object arg0)
        {
            addLast_mid8.CallVoid(this, arg0);
        }

        public virtual Iterator descendingIterator()
        {
            // Only the Iterator interface is known for the returned object, so it is wrapped in
            // IteratorJNIImpl.
            var res = new IteratorJNIImpl(descendingIterator_mid9.CallObject(this));
            return res;
        }

        public virtual java.lang.Object element()
        {
            var res = new java.lang.Object(element_mid10.CallObject(this));
            return res;
        }

        public virtual java.lang.Object getFirst()
        {
            var res = new java.lang.Object(getFirst_mid11.CallObject(this));
            return res;
        }

        public virtual java.lang.Object getLast()
        {
            var res = new java.lang.Object(getLast_mid12.CallObject(this));
            return res;
        }

        public virtual bool offer(java.lang.Object arg0)
        {
            // The Java boolean from offer is returned directly through CallBoolean.
            var res = offer_mid13.CallBoolean(this, arg0);
            return res;
        }

        public virtual bool offerFirst(java.lang.Object arg0)
        {
            var res = offerFirst_mid14.CallBoolean(this, arg0);
            return res;
        }

        public virtual bool offerLast(java.lang.Object arg0)
        {
            var res = offerLast_mid15.CallBoolean(this, arg0);
            return res;
        }

        public virtual java.lang.Object peekFirst()
        {
            var res = new java.lang.Object(peekFirst_mid16.CallObject(this));
            return res;
        }

        public virtual java.lang.Object peekLast()
        {
            var res = new java.lang.Object(peekLast_mid17.CallObject(this));
            return res;
        }

        public virtual java.lang.Object pollFirst()
        {
            var res = new java.lang.Object(pollFirst_mid18.CallObject(this));
            return res;
        }

        public virtual java.lang.Object pollLast()
        {
            var res = new java.lang.Object(pollLast_mid19.CallObject(this));
            return res;
        }

        public virtual java.lang.Object removeFirst()
        {
            var res = new java.lang.Object(removeFirst_mid20.CallObject(this));
            return res;
        }

        public virtual bool removeFirstOccurrence(java.lang.Object arg0)
        {
            var res = removeFirstOccurrence_mid21.CallBoolean(this, arg0);
            return res;
        }

        public virtual java.lang.Object removeLast()
        {
            var res = new java.lang.Object(removeLast_mid22.CallObject(this));
            return res;
        }

        public virtual bool removeLastOccurrence(java.lang.Object arg0)
        {
            var res = removeLastOccurrence_mid23.CallBoolean(this, arg0);
            return res;
        }

        /// <summary>
        /// add, remove(Object), clear, contains, isEmpty, size, toArray and iterator override the
        /// AbstractCollection wrapper. Code holding the base type still reaches these Java methods.
        /// </summary>
        public override bool add(java.lang.Object arg0)
        {
            var res = add_mid24.CallBoolean(this, arg0);
            return res;
        }

        public override bool remove(java.lang.Object arg0)
        {
            var res = remove_mid25.CallBoolean(this, arg0);
            return res;
        }

        public override void clear()
        {
            clear_mid26.CallVoid(this);
        }

        public override bool contains(java.lang.Object arg0)
        {
            var res = contains_mid27.CallBoolean(this, arg0);
            return res;
        }

        public override bool isEmpty()
        {
            var res = isEmpty_mid28.CallBoolean(this);
            return res;
        }

        public override int size()
        {
            var res = size_mid29.CallInt(this);
            return res;
        }

        public override java.lang.Object[] toArray(java.lang.Object[] arg0)
        {
            // Wrapping arg0 in a new object[] keeps it as one argument. java.lang.Object[]
            // converts to object[] by array covariance, so passing it bare to a params object[]
            // parameter would spread its elements as separate arguments.
            var res = new JObjectArray(toArray_mid30.CallObject(this, new object[] { arg0 }));
            // The Java array reference is wrapped in a JObjectArray, and its Elements are cast to
            // the array type this method returns.
            return (java.lang.Object[]) res.Elements;
        }

        public override java.lang.Object[] toArray()
        {
            var res = new JObjectArray(toArray_mid31.CallObject(this));
            // The no-argument overload unpacks its result in the same way as the one above.
            return (java.lang.Object[]) res.Elements;
        }

        public override Iterator iterator()
        {
            // The returned object is known only by the Iterator interface, so it is wrapped in
            // IteratorJNIImpl, as descendingIterator's result is.
            var res = new IteratorJNIImpl(iterator_mid32.CallObject(this));
            return res;
        }
    }
}
