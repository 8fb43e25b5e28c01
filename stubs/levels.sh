# Stand-in for the game's levels folder: writes the five 4-player level headers, zero-filled.
# Under Mono on Linux the program's Windows path is not rooted, so each header is one file in
# the working folder whose name is the whole path, backslashes included. Run it in that folder.
for level in 120 127 128 131 133; do
    head -c 616 /dev/zero > "C:\\Program Files\\Bullfrog\\Populous\\levels\\levl2$level.hdr"
done
