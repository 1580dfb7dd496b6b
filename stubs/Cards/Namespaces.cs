// 代替运动控制卡厂商函数库所带的命名空间：项目文件用 using 引用了下面这些命名空间，
// 但没有用到其中的任何类型，这里只让这些命名空间存在。
namespace LTDMC
{
}

namespace WindowsFormsApp3
{
}

namespace 雷赛运动控制器动态库使用
{
}

namespace LMCCtrlCls
{
}
