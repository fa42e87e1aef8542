<html><head><title>Hot Bird 13&deg;E</title></head><body>
<table class="frq"><tr><td class="pos">13.0&deg;E</td><td class="sat">Hot Bird 13C</td><td class="bld">11766</td><td class="bld">H</td><td class="tp">1</td><td class="beam">Europe</td><td class="s">DVB-S</td><td class="m">QPSK</td><td class="bld">27500 2/3</td><td class="x">3,4</td><td class="w">NID:318</td><td class="w">TID:1</td></tr></table>
<table class="fl">
<tr class="tv"><td class="a"></td><td class="b"></td><td class="ch">Rai 1</td><td class="c">Italia</td><td class="g">Generalista</td><td class="p">RAI</td><td class="n">318</td><td class="s">3401</td><td class="v">512!0</td><td class="au">650 ita<br>651 eng</td><td class="t">0</td><td class="r">512</td><td class="pm">256</td><td class="e"></td></tr>
<tr class="tv"><td class="a"></td><td class="b"></td><td class="ch">Rai 2 HD</td><td class="c">Italia</td><td class="g">Generalista</td><td class="p">RAI</td><td class="n">318</td><td class="s">3402</td><td class="v">513</td><td class="au">660 ita</td><td class="t">0</td><td class="r">513</td><td class="pm">257</td><td class="e"></td></tr>
<tr class="radio"><td class="a"></td><td class="b"></td><td class="ch">Rai Radio 1</td><td class="p">RAI</td><td class="n">318</td><td class="s">3405</td><td class="v"></td><td class="au">654 ita</td><td class="t">0</td><td class="r">654</td><td class="pm">260</td><td class="e"></td></tr>
<tr class="data"><td class="a"></td><td class="b"></td><td class="ch">Rai EPG</td><td class="p">RAI</td><td class="n">318</td><td class="s">3409</td><td class="pm">264</td><td class="t">0</td><td class="r">0</td><td class="e"></td><td class="f"></td></tr>
</table>
<table class="frq"><tr><td class="pos">13.0&deg;E</td><td class="sat">Hot Bird 13E</td><td class="bld">10992</td><td class="bld">V</td><td class="tp">2</td><td class="beam">Europe</td><td class="s">DVB-S2</td><td class="m">8PSK</td><td class="bld">29900 3/5</td><td class="x">3,4</td><td class="w">NID:318</td><td class="w">TID:5</td></tr></table>
<table class="fl">
<tr class="tv"><td class="a"></td><td class="b"></td><td class="ch">Rai 4 HD</td><td class="c">Italia</td><td class="g">Film</td><td class="p">RAI</td><td class="n">318</td><td class="s">8511</td><td class="v">5101</td><td class="au">5102 ita</td><td class="t">0</td><td class="r">5101</td><td class="pm">4100</td><td class="e"></td></tr>
</table>
</body></html>
