;; Stand-in for the host's hatch pattern file: a few patterns in its format, each a name line
;; that starts with '*', then its line families (angle, origin, offset).
*SOLID, Solid fill
45, 0,0, 0,.125
*ANSI31, Diagonal lines
45, 0,0, 0,.125
*ANSI37, Crossed diagonal lines
45, 0,0, 0,.125
135, 0,0, 0,.125
*EARTH, Horizontal and vertical lines
0, 0,0, 0,.25
90, 0,0, 0,.25
