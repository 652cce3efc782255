/*
 * Runs a side-scrolling game in which a circle rises while Space is held and falls otherwise, and
 * must pass through the gaps in five pipes. The constructor lays out the pipes and their gap
 * cutouts and starts three dispatcher timers. One timer moves the circle and checks for a loss or
 * a win, one slides and recycles the pipes, and one recolors the scene. tickTimer from the
 * movement tick holds the pipes back, score grows as pipes are recycled, and lost, once set, stops
 * the movement tick and the pipe loop. Each gap is a rectangle drawn above its pipe and filled
 * with the background color.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using System.Windows.Threading;
using System.Diagnostics;

namespace FlappyBird
{
    /// <summary>
    /// Interaction logic for MainWindow.xaml
    /// </summary>
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Seeded from the hash of the current time's tick count, and used for the colors and for
        /// each gap's vertical position.
        /// </summary>
        public System.Random PublicRandom = new System.Random(DateTime.Now.Ticks.GetHashCode());
        /// <summary>
        /// Counts movement ticks taken while the game is not lost, and PipeGen keeps the pipes
        /// still until it reaches 150.
        /// </summary>
        public ulong tickTimer = 0;
        /// <summary>
        /// Goes up by one each time a pipe is recycled to the right, not when the circle clears it,
        /// and CheckWin ends the game at 42.
        /// </summary>
        public int score = 0;
        public bool moveUp;
        /// <summary>
        /// Once true, the movement tick returns at once and the pipe loop stops, which freezes the
        /// scene while the closing message box is shown.
        /// </summary>
        public bool lost = false;
        /// <summary>
        /// Kept between calls to CheckCollide, so when no pipe qualifies the previous choice is
        /// used again, and that choice is 0 at first.
        /// </summary>
        private int ClosestRectangleIndex;

        public MainWindow()
        {
            InitializeComponent();
            MessageBox.Show("Space to fly, avoid the pipes");
            // The movement and pipe timers both ask for a 1 ms interval, so the game's speed
            // depends on how often the dispatcher actually fires them, and each firing moves
            // things by a fixed number of pixels.
            var ticker = new System.Windows.Threading.DispatcherTimer();
            ticker.Tick += new EventHandler(ExecuteMovementTicks);
            ticker.Interval = new TimeSpan(0, 0, 0, 0, 1);
            ticker.Start();

            var colorChangeTimer = new DispatcherTimer();
            colorChangeTimer.Tick += new EventHandler(ChangeColors);
            colorChangeTimer.Interval = new TimeSpan(0, 0, 0, 10, 0);
            colorChangeTimer.Start();

            var pipeGen = new DispatcherTimer();
            pipeGen.Tick += new EventHandler(PipeGen);
            pipeGen.Interval = new TimeSpan(0, 0, 0, 0, 1);
            pipeGen.Start();

            // Blue is fixed at 50 for the first color, so only red and green are random until
            // ChangeColors first runs.
            byte[] red = new byte[1];
            byte[] green = new byte[1];
            PublicRandom.NextBytes(red);
            PublicRandom.NextBytes(green);

            Background.Fill = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, red[0], green[0], 50));

            // These first z-indices, 2 to 6, are replaced by the placement loops below, which put
            // the cutouts at 595 to 599 above the pipes at 495 to 499.
            List<Rectangle> rectangleGrouping = new List<System.Windows.Shapes.Rectangle> { Rectangle1, Rectangle2, Rectangle3, Rectangle4, Rectangle5 };
            for (int x = rectangleGrouping.Count(); x > 0; x--)
            {
                Panel.SetZIndex(rectangleGrouping[x - 1], x + 1);
            }

            List<Rectangle> cutoutGrouping = new List<System.Windows.Shapes.Rectangle> { Cutout1, Cutout2, Cutout3, Cutout4, Cutout5 };
            for (int x = cutoutGrouping.Count(); x > 0; x--)
            {
                Panel.SetZIndex(cutoutGrouping[x - 1], x + 1);
            }

            Panel.SetZIndex(CircleDisplay, 999);
            Panel.SetZIndex(Ground, 998);
            Panel.SetZIndex(Background, 10);

            // Each tuple holds bottom offset, left offset, height and gap top. Pipes start 250
            // apart: with five pipes the lefts are -200, 50, 300, 550 and 800 before the +500 shift.
            List<Tuple<int, int, int, int>> CoordList = CoordGen(rectangleGrouping.Count());
            for (int x = rectangleGrouping.Count; x > 0; x--)
            {
                rectangleGrouping[x - 1].Height = CoordList[x - 1].Item3;
                Canvas.SetBottom(rectangleGrouping[x - 1], CoordList[x - 1].Item1);
                // Adding 500 moves the lefts to 300, 550, 800, 1050 and 1300.
                Canvas.SetLeft(rectangleGrouping[x - 1], CoordList[x - 1].Item2 + 500);
                Panel.SetZIndex(rectangleGrouping[x - 1], 500-x);
            }

            for (int x = cutoutGrouping.Count; x > 0; x--)
            {
                // Every gap is 150 px tall, and its top comes from Item4.
                cutoutGrouping[x - 1].Height = 150;
                Canvas.SetTop(cutoutGrouping[x - 1], CoordList[x - 1].Item4);
                Canvas.SetBottom(cutoutGrouping[x - 1], Canvas.GetBottom(MainCanvas) -(CoordList[x - 1].Item4 + cutoutGrouping[x - 1].Height));
                Canvas.SetLeft(cutoutGrouping[x - 1], CoordList[x - 1].Item2 + 500);
                Panel.SetZIndex(cutoutGrouping[x - 1], 600-x);
                // Gaps take the background's color so they read as openings in the pipe, and
                // ChangeColors keeps the two matched.
                cutoutGrouping[x - 1].Fill = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, red[0], green[0], 50));
            } 
        }

        /// <summary>
        /// moveUp stays true from a Space KeyDown until the matching KeyUp clears it, and other
        /// keys are ignored.
        /// </summary>
        public void MainWindow_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Space)
            {
                moveUp = true;
            }
        }

        public void MainWindow_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Space)
            {
                moveUp = false;
            }
        }

        /// <summary>
        /// Every 10 seconds this picks one random RGB color and gives it to the background and to
        /// all five cutouts, so the gaps keep blending in.
        /// </summary>
        public void ChangeColors(object sender, EventArgs e)
        {
            List<Rectangle> allCutouts = new List<System.Windows.Shapes.Rectangle> { Cutout1, Cutout2, Cutout3, Cutout4, Cutout5 };
            byte[] red = new byte[1];
            byte[] green = new byte[1];
            byte[] blue = new byte[1];
            PublicRandom.NextBytes(red);
            PublicRandom.NextBytes(green);
            PublicRandom.NextBytes(blue);
            Background.Fill = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, red[0], green[0], blue[0]));
            for (int x = allCutouts.Count; x > 0; x--)
            {
                allCutouts[x - 1].Fill = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, red[0], green[0], blue[0]));
            }
        }

        public void ExecuteMovementTicks(object sender, EventArgs e)
        {
            if (lost)
            {
                return;
            }
            tickTimer += 1;
            // Rising needs the circle's top to be above 0 and moves it 6 px. Otherwise it falls 5
            // px while its bottom is above the ground's top, so releasing Space or reaching the
            // top makes it drop.
            if (moveUp == true && Canvas.GetTop(CircleDisplay) > 0)
            {
                Canvas.SetTop(CircleDisplay, Canvas.GetTop(CircleDisplay) - 6);
                Canvas.SetBottom(CircleDisplay, Canvas.GetBottom(CircleDisplay) + 6);
            }
            else if (Canvas.GetTop(CircleDisplay) + CircleDisplay.Height < Canvas.GetTop(Ground))
            {
                Canvas.SetTop(CircleDisplay, Canvas.GetTop(CircleDisplay) + 5);
                Canvas.SetBottom(CircleDisplay, Canvas.GetBottom(CircleDisplay) - 5);
            }
            ScoreDisplay.Text = score.ToString();
            CheckCollide();
            CheckWin();
        }

        public void PipeGen(object sender, EventArgs e)
        {
            // Pipes stay still for the first 150 movement ticks before anything scrolls.
            if (tickTimer >= 150)
            {
                List<Rectangle> allCutouts = new List<System.Windows.Shapes.Rectangle> { Cutout1, Cutout2, Cutout3, Cutout4, Cutout5 };
                List<Rectangle> rectangleGrouping = new List<System.Windows.Shapes.Rectangle> { Rectangle1, Rectangle2, Rectangle3, Rectangle4, Rectangle5 };
                for (int j = allCutouts.Count(); j > 0 && lost == false; j--)
                {
                    // A pipe is recycled once its left edge is at least one circle width to the
                    // left of the circle's left edge. For example, with the circle's left at 100
                    // and its width at 30, this happens when the cutout's left is 70 or less.
                    if (Canvas.GetLeft(allCutouts[j - 1]) <= Canvas.GetLeft(CircleDisplay) - CircleDisplay.Width)
                    {
                        // The pipe jumps to 1250, and the shift below brings it to 1245 on this
                        // same tick.
                        Canvas.SetLeft(allCutouts[j - 1], 1250);
                        Canvas.SetRight(allCutouts[j - 1], 1350);
                        Canvas.SetLeft(rectangleGrouping[j - 1], Canvas.GetLeft(allCutouts[j - 1]));
                        Canvas.SetRight(rectangleGrouping[j - 1], Canvas.GetRight(allCutouts[j - 1]));
                        int height = PublicRandom.Next(0, 200);
                        Canvas.SetTop(allCutouts[j - 1], height);
                        Canvas.SetBottom(allCutouts[j - 1], Canvas.GetBottom(MainCanvas) -(height + allCutouts[j - 1].Height));
                        score += 1;
                    }
                    // Every pipe moves 5 px left each tick, whether or not it was recycled, and
                    // each rectangle copies its cutout's left so the pipe and its gap stay
                    // aligned.
                    Canvas.SetLeft(allCutouts[j - 1], Canvas.GetLeft(allCutouts[j - 1]) - 5);
                    Canvas.SetRight(allCutouts[j - 1], Canvas.GetRight(allCutouts[j - 1]) + 5);
                    Canvas.SetLeft(rectangleGrouping[j - 1], Canvas.GetLeft(allCutouts[j - 1]));
                    Canvas.SetRight(rectangleGrouping[j - 1], Canvas.GetRight(allCutouts[j - 1]));
                }
            }
        }

        /// <summary>
        /// The list is built in descending x, so index 0 gets the smallest offset. Item1 and Item3
        /// are always 0 and 600.
        /// </summary>
        public List<Tuple<int, int, int, int>> CoordGen(int NumberofGens)
        {
            List<Tuple<int, int, int, int>> ourList = new List<Tuple<int, int, int, int>> { };
            for (int x = NumberofGens; x > 0; x--)
            {
                // Item4 is the gap top, a random value from 0 to 199 drawn once for each pipe.
                ourList.Add(Tuple.Create(0, 800 - (250 * (x - 1)), 600, PublicRandom.Next(0, 200)));
            }
            return ourList;
        }

        public void CheckCollide()
        {
            List<Rectangle> allCutouts = new List<System.Windows.Shapes.Rectangle> { Cutout1, Cutout2, Cutout3, Cutout4, Cutout5 };
            List<Rectangle> rectangleGrouping = new List<System.Windows.Shapes.Rectangle> { Rectangle1, Rectangle2, Rectangle3, Rectangle4, Rectangle5 };

            // The loop runs from the last index down, so the final pick is the lowest index whose
            // left edge is less than 5 px beyond the circle's right edge. Pipes already behind the
            // circle also qualify.
            for (int x = rectangleGrouping.Count(); x > 0; x--)
            {
                double CircleRight = Canvas.GetLeft(CircleDisplay) + CircleDisplay.Width;
                double RectangleLeft = Canvas.GetLeft(rectangleGrouping[x - 1]);
                if (RectangleLeft - CircleRight < 5)
                {
                    ClosestRectangleIndex = x - 1;
                }
            }

            double LeftSide = Canvas.GetLeft(rectangleGrouping[ClosestRectangleIndex]);
            double HighTop = Canvas.GetTop(allCutouts[ClosestRectangleIndex]);
            double HighBottom = HighTop + allCutouts[ClosestRectangleIndex].Height;

            double LeftCircleSide = Canvas.GetLeft(CircleDisplay);
            double LeftCircleRight = LeftCircleSide + CircleDisplay.Width;
            double TopCircle = Canvas.GetTop(CircleDisplay);
            double BottomCircle = TopCircle + CircleDisplay.Height;

            // The circle is safe when the pipe has reached its right edge and the circle lies
            // wholly between the gap's top and bottom, and it loses when the pipe has reached it
            // and it is not wholly inside. For example, with a gap from 100 to 250, a circle whose
            // top is at 90 loses. A pipe whose left is still beyond the circle leaves both
            // branches untouched.
            if ((LeftSide <= LeftCircleRight) && (HighTop <= TopCircle) && (BottomCircle <= HighBottom))
            {

            }
            else if (!(LeftSide > LeftCircleRight))
            {
                lost = true;
                CircleDisplay.Fill = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, 255, 0, 0));
                // Yes closes this window and starts the same assembly's file again as a new
                // process, and No only closes the window.
                if (MessageBox.Show("Restart?", "You lose with a score of " + score, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                {
                    Close();
                    Process.Start(Application.ResourceAssembly.Location);
                }
                else
                {
                    Close();
                }
            }
        }

        public void CheckWin()
        {
            // lost is set before the message box so the tick handlers do nothing more while it is
            // open.
            if (score >= 42)
            {
                lost = true;
                MessageBox.Show("You Win!");
                Close();
            }
        }
    }
}
