Partial Public Class H081FZ画
    Inherits System.Web.UI.Page

    '''<summary>
    '''Label1360 コントロール。
    '''</summary>
    Protected WithEvents Label1360 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1361 コントロール。
    '''</summary>
    Protected WithEvents Label1361 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1362 コントロール。
    '''</summary>
    Protected WithEvents Label1362 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1363 コントロール。
    '''</summary>
    Protected WithEvents Label1363 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1364 コントロール。
    '''</summary>
    Protected WithEvents Label1364 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1365 コントロール。
    '''</summary>
    Protected WithEvents Label1365 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H3501 コントロール。
    '''</summary>
    Protected WithEvents H3501 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H3502 コントロール。
    '''</summary>
    Protected WithEvents H3502 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H3503 コントロール。
    '''</summary>
    Protected WithEvents H3503 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H3504 コントロール。
    '''</summary>
    Protected WithEvents H3504 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H3505 コントロール。
    '''</summary>
    Protected WithEvents H3505 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H3508 コントロール。
    '''</summary>
    Protected WithEvents H3508 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H3509 コントロール。
    '''</summary>
    Protected WithEvents H3509 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label1373 コントロール。
    '''</summary>
    Protected WithEvents Label1373 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1374 コントロール。
    '''</summary>
    Protected WithEvents Label1374 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1375 コントロール。
    '''</summary>
    Protected WithEvents Label1375 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1376 コントロール。
    '''</summary>
    Protected WithEvents Label1376 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1377 コントロール。
    '''</summary>
    Protected WithEvents Label1377 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1378 コントロール。
    '''</summary>
    Protected WithEvents Label1378 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1379 コントロール。
    '''</summary>
    Protected WithEvents Label1379 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1380 コントロール。
    '''</summary>
    Protected WithEvents Label1380 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1381 コントロール。
    '''</summary>
    Protected WithEvents Label1381 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1382 コントロール。
    '''</summary>
    Protected WithEvents Label1382 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1383 コントロール。
    '''</summary>
    Protected WithEvents Label1383 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1384 コントロール。
    '''</summary>
    Protected WithEvents Label1384 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1385 コントロール。
    '''</summary>
    Protected WithEvents Label1385 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1386 コントロール。
    '''</summary>
    Protected WithEvents Label1386 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1387 コントロール。
    '''</summary>
    Protected WithEvents Label1387 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1388 コントロール。
    '''</summary>
    Protected WithEvents Label1388 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1389 コントロール。
    '''</summary>
    Protected WithEvents Label1389 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1390 コントロール。
    '''</summary>
    Protected WithEvents Label1390 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1391 コントロール。
    '''</summary>
    Protected WithEvents Label1391 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1392 コントロール。
    '''</summary>
    Protected WithEvents Label1392 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1393 コントロール。
    '''</summary>
    Protected WithEvents Label1393 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H4011MK コントロール。
    '''</summary>
    Protected WithEvents H4011MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1395 コントロール。
    '''</summary>
    Protected WithEvents Label1395 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1396 コントロール。
    '''</summary>
    Protected WithEvents Label1396 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1397 コントロール。
    '''</summary>
    Protected WithEvents Label1397 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1398 コントロール。
    '''</summary>
    Protected WithEvents Label1398 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1399 コントロール。
    '''</summary>
    Protected WithEvents Label1399 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1400 コントロール。
    '''</summary>
    Protected WithEvents Label1400 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1401 コントロール。
    '''</summary>
    Protected WithEvents Label1401 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1402 コントロール。
    '''</summary>
    Protected WithEvents Label1402 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1403 コントロール。
    '''</summary>
    Protected WithEvents Label1403 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1404 コントロール。
    '''</summary>
    Protected WithEvents Label1404 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1405 コントロール。
    '''</summary>
    Protected WithEvents Label1405 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1406 コントロール。
    '''</summary>
    Protected WithEvents Label1406 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1407 コントロール。
    '''</summary>
    Protected WithEvents Label1407 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1408 コントロール。
    '''</summary>
    Protected WithEvents Label1408 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1409 コントロール。
    '''</summary>
    Protected WithEvents Label1409 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1410 コントロール。
    '''</summary>
    Protected WithEvents Label1410 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001046 コントロール。
    '''</summary>
    Protected WithEvents H001046 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001146 コントロール。
    '''</summary>
    Protected WithEvents H001146 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001246 コントロール。
    '''</summary>
    Protected WithEvents H001246 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001346 コントロール。
    '''</summary>
    Protected WithEvents H001346 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001446 コントロール。
    '''</summary>
    Protected WithEvents H001446 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001546 コントロール。
    '''</summary>
    Protected WithEvents H001546 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001746 コントロール。
    '''</summary>
    Protected WithEvents H001746 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001846 コントロール。
    '''</summary>
    Protected WithEvents H001846 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001946 コントロール。
    '''</summary>
    Protected WithEvents H001946 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016146 コントロール。
    '''</summary>
    Protected WithEvents H016146 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001646 コントロール。
    '''</summary>
    Protected WithEvents H001646 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4010MK コントロール。
    '''</summary>
    Protected WithEvents H4010MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016147 コントロール。
    '''</summary>
    Protected WithEvents H016147 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001647 コントロール。
    '''</summary>
    Protected WithEvents H001647 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4021MK コントロール。
    '''</summary>
    Protected WithEvents H4021MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1426 コントロール。
    '''</summary>
    Protected WithEvents Label1426 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1427 コントロール。
    '''</summary>
    Protected WithEvents Label1427 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1428 コントロール。
    '''</summary>
    Protected WithEvents Label1428 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1429 コントロール。
    '''</summary>
    Protected WithEvents Label1429 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1430 コントロール。
    '''</summary>
    Protected WithEvents Label1430 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1431 コントロール。
    '''</summary>
    Protected WithEvents Label1431 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1432 コントロール。
    '''</summary>
    Protected WithEvents Label1432 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1433 コントロール。
    '''</summary>
    Protected WithEvents Label1433 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1434 コントロール。
    '''</summary>
    Protected WithEvents Label1434 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016148 コントロール。
    '''</summary>
    Protected WithEvents H016148 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001648 コントロール。
    '''</summary>
    Protected WithEvents H001648 As Global.System.Web.UI.WebControls.TextBox

End Class
