#!/bin/sh
# Stand-in for the monitoring server: draws the small plant pictures that planta.xml names
# (ImageMagick). The PNGs are kept in git; run this only to draw them again.
cd "$(dirname "$0")"
F="-font DejaVu-Sans -pointsize 14"
# Group maps (640x400): machines sit where planta.xml places them (x, y as fractions).
convert -size 640x400 xc:'#eef2f5' -fill '#d9e1e8' -stroke '#8a9aa8' -strokewidth 2 \
  -draw "rectangle 20,20 620,380" -draw "rectangle 60,110 330,260" -draw "rectangle 330,110 600,260" \
  -fill '#b8c4ce' -draw "rectangle 40,300 600,330" -fill none -stroke '#5a6b7a' -draw "line 190,260 190,300" -draw "line 450,260 450,300" \
  -stroke none -fill '#34495e' $F -draw "text 30,45 'Molienda'" -draw "text 250,322 'Cinta transportadora'" \
  -draw "text 70,130 'Nave 1'" -draw "text 340,130 'Nave 2'" molienda.png
convert -size 640x400 xc:'#eef5f0' -fill '#cfe3f3' -stroke '#6b8fae' -strokewidth 2 \
  -draw "rectangle 20,20 620,380" -draw "circle 120,140 120,80" -fill none -stroke '#4a7aa0' -strokewidth 6 \
  -draw "line 180,140 460,140" -draw "line 190,240 460,240" -draw "line 460,140 460,240" -strokewidth 2 \
  -stroke none -fill '#2c3e50' $F -draw "text 30,45 'Bombeo'" -draw "text 85,145 'Tanque'" -draw "text 500,200 'Descarga'" bombeo.png
# A machine picture (480x320): a motor driving a mill; the inputs are placed on it.
convert -size 480x320 xc:'#f4f4f4' -fill '#7f8c8d' -stroke '#2c3e50' -strokewidth 2 \
  -draw "rectangle 30,120 150,220" -fill '#95a5a6' -draw "rectangle 150,160 210,180" \
  -fill '#bdc3c7' -draw "roundrectangle 210,90 450,250 20,20" -fill '#566573' -draw "rectangle 20,250 460,270" \
  -stroke none -fill '#2c3e50' $F -draw "text 60,110 'Motor'" -draw "text 300,80 'Molino'" molino.png
