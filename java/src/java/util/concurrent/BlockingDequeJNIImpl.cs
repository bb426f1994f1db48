/*
 * Exposes a Java BlockingDeque to C# through the Caffeine.Jni bridge. The static constructor looks
 * up the Java interface once and resolves a JMethod handle for each supported operation by name
 * and JNI type descriptor. Methods with parameters pack them into an object array in descriptor
 * order, call the matching handle with the wrapper as target, and convert the reply. Booleans and
 * ints come back directly, object results are wrapped in java.lang.Object, iterators in
 * IteratorJNIImpl and arrays through JObjectArray. The only state is the wrapped reference and the
 * shared static handles.
 */
using Caffeine.Jni;
using System;

namespace java.util.concurrent
{
    /// <summary>
    /// Sealed wrapper for one Java-side deque reference passed in through the constructor. Every
    /// call is forwarded, so blocking, capacity and ordering behaviour come from the Java object,
    /// not from this class.
    /// </summary>
    public sealed class BlockingDequeJNIImpl : java.lang.Object, BlockingDeque
    {
        /// <summary>
        /// Handle for the Java interface java/util/concurrent/BlockingDeque. Every method handle
        /// below is looked up on it, and the JClass property returns it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// The numeric suffix is only a running index. Overloads share a name, so the descriptor
        /// assigned in the static constructor, not the suffix, tells which overload a field holds.
        /// For example, pollFirst_mid20 is the timed form and pollFirst_mid48 the untimed one.
        /// </summary>
        private static readonly JMethod add_mid0;
        private static readonly JMethod remove_mid1;
        private static readonly JMethod remove_mid2;
        private static readonly JMethod put_mid3;
        private static readonly JMethod contains_mid4;
        private static readonly JMethod size_mid5;
        private static readonly JMethod iterator_mid6;
        private static readonly JMethod push_mid7;
        private static readonly JMethod poll_mid8;
        private static readonly JMethod poll_mid9;
        private static readonly JMethod peek_mid10;
        private static readonly JMethod addFirst_mid11;
        private static readonly JMethod addLast_mid12;
        private static readonly JMethod element_mid13;
        private static readonly JMethod offer_mid14;
        private static readonly JMethod offer_mid15;
        private static readonly JMethod offerFirst_mid16;
        private static readonly JMethod offerFirst_mid17;
        private static readonly JMethod offerLast_mid18;
        private static readonly JMethod offerLast_mid19;
        private static readonly JMethod pollFirst_mid20;
        private static readonly JMethod pollLast_mid21;
        private static readonly JMethod removeFirstOccurrence_mid22;
        private static readonly JMethod removeLastOccurrence_mid23;
        private static readonly JMethod take_mid24;
        private static readonly JMethod putFirst_mid25;
        private static readonly JMethod putLast_mid26;
        private static readonly JMethod takeFirst_mid27;
        private static readonly JMethod takeLast_mid28;
        private static readonly JMethod drainTo_mid29;
        private static readonly JMethod drainTo_mid30;
        private static readonly JMethod remainingCapacity_mid31;
        private static readonly JMethod equals_mid32;
        private static readonly JMethod hashCode_mid33;
        private static readonly JMethod clear_mid34;
        private static readonly JMethod isEmpty_mid35;
        private static readonly JMethod toArray_mid36;
        private static readonly JMethod toArray_mid37;
        private static readonly JMethod addAll_mid38;
        private static readonly JMethod containsAll_mid39;
        private static readonly JMethod removeAll_mid40;
        private static readonly JMethod retainAll_mid41;
        private static readonly JMethod pop_mid42;
        private static readonly JMethod descendingIterator_mid43;
        private static readonly JMethod getFirst_mid44;
        private static readonly JMethod getLast_mid45;
        private static readonly JMethod peekFirst_mid46;
        private static readonly JMethod peekLast_mid47;
        private static readonly JMethod pollFirst_mid48;
        private static readonly JMethod pollLast_mid49;
        private static readonly JMethod removeFirst_mid50;
        private static readonly JMethod removeLast_mid51;

        /// <summary>
        /// Runs once, before the first use of the type. If any lookup here throws, the runtime
        /// reports it as a TypeInitializationException, and the type stays unusable for the rest of
        /// the application domain.
        /// </summary>
        static BlockingDequeJNIImpl()
        {
            clazz = JClass.ForName("java/util/concurrent/BlockingDeque");
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            // The two remove overloads differ only in their descriptors. This one takes nothing
            // and returns the removed Object; the next takes an Object and returns whether it was
            // removed.
            remove_mid1 = clazz.GetMethod("remove", "()Ljava/lang/Object;");
            remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            put_mid3 = clazz.GetMethod("put", "(Ljava/lang/Object;)V");
            contains_mid4 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            size_mid5 = clazz.GetMethod("size", "()I");
            iterator_mid6 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            push_mid7 = clazz.GetMethod("push", "(Ljava/lang/Object;)V");
            // Timed poll takes a long count followed by a TimeUnit, the same order in which
            // poll(long, TimeUnit) fills its args array.
            poll_mid8 = clazz.GetMethod("poll", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
            poll_mid9 = clazz.GetMethod("poll", "()Ljava/lang/Object;");
            peek_mid10 = clazz.GetMethod("peek", "()Ljava/lang/Object;");
            addFirst_mid11 = clazz.GetMethod("addFirst", "(Ljava/lang/Object;)V");
            addLast_mid12 = clazz.GetMethod("addLast", "(Ljava/lang/Object;)V");
            element_mid13 = clazz.GetMethod("element", "()Ljava/lang/Object;");
            offer_mid14 = clazz.GetMethod("offer", "(Ljava/lang/Object;)Z");
            // offer_mid14 and offer_mid15 are the plain and timed overloads. For offerFirst the
            // timed handle is listed first, while for offerLast it is listed second, so check the
            // descriptor rather than the order.
            offer_mid15 = clazz.GetMethod("offer", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Z");
            offerFirst_mid16 = clazz.GetMethod("offerFirst", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Z");
            offerFirst_mid17 = clazz.GetMethod("offerFirst", "(Ljava/lang/Object;)Z");
            offerLast_mid18 = clazz.GetMethod("offerLast", "(Ljava/lang/Object;)Z");
            offerLast_mid19 = clazz.GetMethod("offerLast", "(Ljava/lang/Object;JLjava/util/concurrent/TimeUnit;)Z");
            pollFirst_mid20 = clazz.GetMethod("pollFirst", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
            pollLast_mid21 = clazz.GetMethod("pollLast", "(JLjava/util/concurrent/TimeUnit;)Ljava/lang/Object;");
            removeFirstOccurrence_mid22 = clazz.GetMethod("removeFirstOccurrence", "(Ljava/lang/Object;)Z");
            removeLastOccurrence_mid23 = clazz.GetMethod("removeLastOccurrence", "(Ljava/lang/Object;)Z");
            take_mid24 = clazz.GetMethod("take", "()Ljava/lang/Object;");
            putFirst_mid25 = clazz.GetMethod("putFirst", "(Ljava/lang/Object;)V");
            putLast_mid26 = clazz.GetMethod("putLast", "(Ljava/lang/Object;)V");
            takeFirst_mid27 = clazz.GetMethod("takeFirst", "()Ljava/lang/Object;");
            takeLast_mid28 = clazz.GetMethod("takeLast", "()Ljava/lang/Object;");
            drainTo_mid29 = clazz.GetMethod("drainTo", "(Ljava/util/Collection;)I");
            // The bounded drainTo adds an int limit (I), so the value sent as args[1] must stay a
            // C# int.
            drainTo_mid30 = clazz.GetMethod("drainTo", "(Ljava/util/Collection;I)I");
            remainingCapacity_mid31 = clazz.GetMethod("remainingCapacity", "()I");
            equals_mid32 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid33 = clazz.GetMethod("hashCode", "()I");
            clear_mid34 = clazz.GetMethod("clear", "()V");
            isEmpty_mid35 = clazz.GetMethod("isEmpty", "()Z");
            // The two toArray forms take either no argument or a typed array ([ marks an array
            // type). Both return an Object array.
            toArray_mid36 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            toArray_mid37 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            addAll_mid38 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            containsAll_mid39 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
            removeAll_mid40 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid41 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
            pop_mid42 = clazz.GetMethod("pop", "()Ljava/lang/Object;");
            descendingIterator_mid43 = clazz.GetMethod("descendingIterator", "()Ljava/util/Iterator;");
            getFirst_mid44 = clazz.GetMethod("getFirst", "()Ljava/lang/Object;");
            getLast_mid45 = clazz.GetMethod("getLast", "()Ljava/lang/Object;");
            peekFirst_mid46 = clazz.GetMethod("peekFirst", "()Ljava/lang/Object;");
            peekLast_mid47 = clazz.GetMethod("peekLast", "()Ljava/lang/Object;");
            pollFirst_mid48 = clazz.GetMethod("pollFirst", "()Ljava/lang/Object;");
            pollLast_mid49 = clazz.GetMethod("pollLast", "()Ljava/lang/Object;");
            removeFirst_mid50 = clazz.GetMethod("removeFirst", "()Ljava/lang/Object;");
            removeLast_mid51 = clazz.GetMethod("removeLast", "()Ljava/lang/Object;");
        }


        /// <summary>
        /// Wraps an existing Java reference and creates no Java object. The wrapper itself is then
        /// passed as the target of each forwarded call.
        /// </summary>
        public BlockingDequeJNIImpl(JObject other) : base(other)
        {

        }

        /// <summary>
        /// Exposes the resolved interface handle so callers can use it without a BlockingDeque
        /// instance.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Each single-argument wrapper follows this shape. It copies the static handle and this
        /// into locals, puts the argument into a one-element array, and calls the handle with the
        /// result kind named in its descriptor, here CallBoolean for Z. The array length must equal
        /// the descriptor's parameter count.
        /// </summary>
        public bool add(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = add_mid0;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Calls without arguments skip the array and pass only the target. The returned reference
        /// is wrapped in a new java.lang.Object, so callers get a plain Object and must convert it
        /// themselves to use a more specific type.
        /// </summary>
        public java.lang.Object remove()
        {
            global::java.lang.Object ret = new global::java.lang.Object(remove_mid1.CallObject(this));
            return ret;
        }

        public bool remove(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = remove_mid2;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// The descriptor returns V, so CallVoid is used and no result is read. Any waiting for
        /// free space happens inside the Java put before the call returns.
        /// </summary>
        public void put(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = put_mid3;
            BlockingDequeJNIImpl localRef_this = this;
            object[] args = new object[1];
            args[0] = arg0;
            localRef_mid0.CallVoid(localRef_this, args);
        }

        public bool contains(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = contains_mid4;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public int size()
        {
            int ret = size_mid5.CallInt(this);
            return ret;
        }

        /// <summary>
        /// The Java iterator is wrapped in IteratorJNIImpl rather than a plain java.lang.Object, so
        /// the result can be typed as Iterator.
        /// </summary>
        public Iterator iterator()
        {
            IteratorJNIImpl ret = new IteratorJNIImpl(iterator_mid6.CallObject(this));
            return ret;
        }

        public void push(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = push_mid7;
            BlockingDequeJNIImpl localRef_this = this;
            object[] args = new object[1];
            args[0] = arg0;
            localRef_mid0.CallVoid(localRef_this, args);
        }

        /// <summary>
        /// args must follow the descriptor order, long first and TimeUnit second. A timeout of 5
        /// with a seconds unit goes in as args[0] = 5L and args[1] = that unit. Assigning the long
        /// parameter to the object array boxes it as a long, which matches J.
        /// </summary>
        public java.lang.Object poll(long arg0, TimeUnit arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = poll_mid8;
            BlockingDequeJNIImpl localRef_this = this;
            global::java.lang.Object ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = new global::java.lang.Object(localRef_mid0.CallObject(localRef_this, args));
            return ret;
        }

        public java.lang.Object poll()
        {
            global::java.lang.Object ret = new global::java.lang.Object(poll_mid9.CallObject(this));
            return ret;
        }

        public java.lang.Object peek()
        {
            global::java.lang.Object ret = new global::java.lang.Object(peek_mid10.CallObject(this));
            return ret;
        }

        public void addFirst(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = addFirst_mid11;
            BlockingDequeJNIImpl localRef_this = this;
            object[] args = new object[1];
            args[0] = arg0;
            localRef_mid0.CallVoid(localRef_this, args);
        }

        public void addLast(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = addLast_mid12;
            BlockingDequeJNIImpl localRef_this = this;
            object[] args = new object[1];
            args[0] = arg0;
            localRef_mid0.CallVoid(localRef_this, args);
        }

        public java.lang.Object element()
        {
            global::java.lang.Object ret = new global::java.lang.Object(element_mid13.CallObject(this));
            return ret;
        }

        public bool offer(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = offer_mid14;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Three arguments in descriptor order: element, long timeout, then TimeUnit. The Java
        /// boolean result comes back through CallBoolean.
        /// </summary>
        public bool offer(java.lang.Object arg0, long arg1, TimeUnit arg2)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = offer_mid15;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[3];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Uses offerFirst_mid16, the timed overload, even though it is declared before the plain
        /// one.
        /// </summary>
        public bool offerFirst(java.lang.Object arg0, long arg1, TimeUnit arg2)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = offerFirst_mid16;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[3];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public bool offerFirst(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = offerFirst_mid17;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Uses offerLast_mid18, the plain overload. The timed method below uses offerLast_mid19.
        /// </summary>
        public bool offerLast(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = offerLast_mid18;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public bool offerLast(java.lang.Object arg0, long arg1, TimeUnit arg2)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = offerLast_mid19;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[3];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Uses pollFirst_mid20, the timed overload. The no-argument pollFirst further down uses
        /// pollFirst_mid48.
        /// </summary>
        public java.lang.Object pollFirst(long arg0, TimeUnit arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = pollFirst_mid20;
            BlockingDequeJNIImpl localRef_this = this;
            global::java.lang.Object ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = new global::java.lang.Object(localRef_mid0.CallObject(localRef_this, args));
            return ret;
        }

        /// <summary>
        /// Uses pollLast_mid21, the timed overload. The no-argument pollLast uses pollLast_mid49.
        /// </summary>
        public java.lang.Object pollLast(long arg0, TimeUnit arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = pollLast_mid21;
            BlockingDequeJNIImpl localRef_this = this;
            global::java.lang.Object ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = new global::java.lang.Object(localRef_mid0.CallObject(localRef_this, args));
            return ret;
        }

        public bool removeFirstOccurrence(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = removeFirstOccurrence_mid22;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public bool removeLastOccurrence(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = removeLastOccurrence_mid23;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// take, takeFirst and takeLast have no parameters and return an Object. Any waiting for an
        /// element happens inside the Java call before CallObject returns.
        /// </summary>
        public java.lang.Object take()
        {
            global::java.lang.Object ret = new global::java.lang.Object(take_mid24.CallObject(this));
            return ret;
        }

        public void putFirst(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = putFirst_mid25;
            BlockingDequeJNIImpl localRef_this = this;
            object[] args = new object[1];
            args[0] = arg0;
            localRef_mid0.CallVoid(localRef_this, args);
        }

        public void putLast(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = putLast_mid26;
            BlockingDequeJNIImpl localRef_this = this;
            object[] args = new object[1];
            args[0] = arg0;
            localRef_mid0.CallVoid(localRef_this, args);
        }

        public java.lang.Object takeFirst()
        {
            global::java.lang.Object ret = new global::java.lang.Object(takeFirst_mid27.CallObject(this));
            return ret;
        }

        public java.lang.Object takeLast()
        {
            global::java.lang.Object ret = new global::java.lang.Object(takeLast_mid28.CallObject(this));
            return ret;
        }

        /// <summary>
        /// The Collection travels as the single argument, and the Java-side int count is returned
        /// unchanged.
        /// </summary>
        public int drainTo(Collection arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = drainTo_mid29;
            BlockingDequeJNIImpl localRef_this = this;
            int ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Bounded form where args[1] is the int limit. For example, drainTo(c, 10) sends the
        /// collection and 10, and returns how many elements the Java side moved, at most 10.
        /// </summary>
        public int drainTo(Collection arg0, int arg1)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = drainTo_mid30;
            BlockingDequeJNIImpl localRef_this = this;
            int ret;
            object[] args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            ret = localRef_mid0.CallInt(localRef_this, args);
            return ret;
        }

        public int remainingCapacity()
        {
            int ret = remainingCapacity_mid31.CallInt(this);
            return ret;
        }

        /// <summary>
        /// Compares on the Java side through its equals. The lowercase name means this method does
        /// not override System.Object.Equals, so C# equality on the wrapper goes elsewhere.
        /// </summary>
        public bool equals(java.lang.Object arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = equals_mid32;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// Java-side hash read through CallInt. Like equals, this is separate from GetHashCode.
        /// </summary>
        public int hashCode()
        {
            int ret = hashCode_mid33.CallInt(this);
            return ret;
        }

        /// <summary>
        /// The descriptor ()V has neither parameters nor result, so CallVoid gets only the target.
        /// </summary>
        public void clear()
        {
            clear_mid34.CallVoid(this);
        }

        public bool isEmpty()
        {
            bool ret = isEmpty_mid35.CallBoolean(this);
            return ret;
        }

        /// <summary>
        /// The Java array reference is wrapped in JObjectArray and its Elements are cast to
        /// java.lang.Object[]. The explicit cast throws InvalidCastException if Elements has
        /// another runtime array type.
        /// </summary>
        public java.lang.Object[] toArray()
        {
            global::Caffeine.Jni.JObjectArray jArr_ret = new global::Caffeine.Jni.JObjectArray(toArray_mid36.CallObject(this));
            return (java.lang.Object[])jArr_ret.Elements;
        }

        public java.lang.Object[] toArray(java.lang.Object[] arg0)
        {
            // arg0 is placed in an args array so the bridge passes the whole array as one
            // argument.
            global::Caffeine.Jni.JObjectArray jArr_ret = new global::Caffeine.Jni.JObjectArray(toArray_mid37.CallObject(this, new object[] { arg0 }));
            return (java.lang.Object[])jArr_ret.Elements;
        }

        public bool addAll(Collection arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = addAll_mid38;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public bool containsAll(Collection arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = containsAll_mid39;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public bool removeAll(Collection arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = removeAll_mid40;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        public bool retainAll(Collection arg0)
        {
            global::Caffeine.Jni.JMethod localRef_mid0 = retainAll_mid41;
            BlockingDequeJNIImpl localRef_this = this;
            bool ret;
            object[] args = new object[1];
            args[0] = arg0;
            ret = localRef_mid0.CallBoolean(localRef_this, args);
            return ret;
        }

        /// <summary>
        /// From here on, the no-argument methods other than descendingIterator share one shape:
        /// call the handle on this and wrap the returned reference in java.lang.Object.
        /// </summary>
        public java.lang.Object pop()
        {
            global::java.lang.Object ret = new global::java.lang.Object(pop_mid42.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Same wrapping as iterator, but the Java iterator walks the deque in reverse order.
        /// </summary>
        public Iterator descendingIterator()
        {
            IteratorJNIImpl ret = new IteratorJNIImpl(descendingIterator_mid43.CallObject(this));
            return ret;
        }

        public java.lang.Object getFirst()
        {
            global::java.lang.Object ret = new global::java.lang.Object(getFirst_mid44.CallObject(this));
            return ret;
        }

        public java.lang.Object getLast()
        {
            global::java.lang.Object ret = new global::java.lang.Object(getLast_mid45.CallObject(this));
            return ret;
        }

        public java.lang.Object peekFirst()
        {
            global::java.lang.Object ret = new global::java.lang.Object(peekFirst_mid46.CallObject(this));
            return ret;
        }

        public java.lang.Object peekLast()
        {
            global::java.lang.Object ret = new global::java.lang.Object(peekLast_mid47.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Uses pollFirst_mid48, the untimed overload, unlike the timed pollFirst above.
        /// </summary>
        public java.lang.Object pollFirst()
        {
            global::java.lang.Object ret = new global::java.lang.Object(pollFirst_mid48.CallObject(this));
            return ret;
        }

        /// <summary>
        /// Uses pollLast_mid49, the untimed overload. pollLast_mid21 is the timed one.
        /// </summary>
        public java.lang.Object pollLast()
        {
            global::java.lang.Object ret = new global::java.lang.Object(pollLast_mid49.CallObject(this));
            return ret;
        }

        public java.lang.Object removeFirst()
        {
            global::java.lang.Object ret = new global::java.lang.Object(removeFirst_mid50.CallObject(this));
            return ret;
        }

        public java.lang.Object removeLast()
        {
            global::java.lang.Object ret = new global::java.lang.Object(removeLast_mid51.CallObject(this));
            return ret;
        }
    }
}
