/*
 * Checks that ExecuteResult.Empty returns a new success result on every read, so changing one
 * returned instance leaves later reads untouched.
 */
using quameVik.Android;
using Xunit;

namespace quameVik.Tests
{
    public class ExecuteResultTests
    {
        [Fact]
        public void EmptyIsAFreshSuccessEveryRead()
        {
            var first = ExecuteResult.Empty;
            first.Code = 5;
            first.Message = "changed";
            Assert.Equal("Error:0,Message:success,Data:", ExecuteResult.Empty.ToString());
            Assert.True(ExecuteResult.Empty.Result);
        }
    }
}
